Partial Class FRM_MAIN
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_MAIN))
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.btn_ShowBasicTableData.Size = New System.Drawing.Size(154, 20)
        Me.btn_ShowBasicTableData.TabIndex = 94
        Me.btn_ShowBasicTableData.Text = "Show Basic Table Data"
        Me.btn_AdvancedTools_ShowDBTables.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_AdvancedTools_ShowDBTables.BackgroundImage = CType(resources.GetObject("btn_AdvancedTools_ShowDBTables.BackgroundImage"), System.Drawing.Image)
        Me.btn_AdvancedTools_ShowDBTables.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_AdvancedTools_ShowDBTables.GlowColor = System.Drawing.Color.Lime
        Me.btn_AdvancedTools_ShowDBTables.Location = New System.Drawing.Point(28, 18)
        Me.btn_AdvancedTools_ShowDBTables.Name = "btn_AdvancedTools_ShowDBTables"
        Me.btn_AdvancedTools_ShowDBTables.Size = New System.Drawing.Size(154, 20)
        Me.btn_AdvancedTools_ShowDBTables.TabIndex = 93
        Me.btn_AdvancedTools_ShowDBTables.Text = "Show All Tables"
        Me.GroupBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox6.Controls.Add(Me.btn_ClearAdvanceSQLCommand)
        Me.GroupBox6.Controls.Add(Me.btn_SaveAdvanceSQLCommand)
        Me.GroupBox6.Controls.Add(Me.btn_OpenAdvanceSQLCommand)
        Me.GroupBox6.Controls.Add(Me.btn_RunAdvanceSQLCommand)
        Me.GroupBox6.Controls.Add(Me.rtxt_SQLCommandLine)
        Me.GroupBox6.Controls.Add(Me.lbl_AdvancedToolMessage)
        Me.GroupBox6.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox6.Location = New System.Drawing.Point(688, 0)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(665, 117)
        Me.GroupBox6.TabIndex = 27
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Firebird SQL Command"
        Me.btn_ClearAdvanceSQLCommand.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_ClearAdvanceSQLCommand.BackgroundImage = CType(resources.GetObject("btn_ClearAdvanceSQLCommand.BackgroundImage"), System.Drawing.Image)
        Me.btn_ClearAdvanceSQLCommand.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_ClearAdvanceSQLCommand.GlowColor = System.Drawing.Color.Lime
        Me.btn_ClearAdvanceSQLCommand.Location = New System.Drawing.Point(566, 77)
        Me.btn_ClearAdvanceSQLCommand.Name = "btn_ClearAdvanceSQLCommand"
        Me.btn_ClearAdvanceSQLCommand.Size = New System.Drawing.Size(92, 20)
        Me.btn_ClearAdvanceSQLCommand.TabIndex = 95
        Me.btn_ClearAdvanceSQLCommand.Text = "Clear Command"
        Me.btn_SaveAdvanceSQLCommand.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_SaveAdvanceSQLCommand.BackgroundImage = CType(resources.GetObject("btn_SaveAdvanceSQLCommand.BackgroundImage"), System.Drawing.Image)
        Me.btn_SaveAdvanceSQLCommand.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_SaveAdvanceSQLCommand.GlowColor = System.Drawing.Color.Lime
        Me.btn_SaveAdvanceSQLCommand.Location = New System.Drawing.Point(566, 56)
        Me.btn_SaveAdvanceSQLCommand.Name = "btn_SaveAdvanceSQLCommand"
        Me.btn_SaveAdvanceSQLCommand.Size = New System.Drawing.Size(92, 20)
        Me.btn_SaveAdvanceSQLCommand.TabIndex = 94
        Me.btn_SaveAdvanceSQLCommand.Text = "Save Command"
        Me.btn_OpenAdvanceSQLCommand.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_OpenAdvanceSQLCommand.BackgroundImage = CType(resources.GetObject("btn_OpenAdvanceSQLCommand.BackgroundImage"), System.Drawing.Image)
        Me.btn_OpenAdvanceSQLCommand.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_OpenAdvanceSQLCommand.GlowColor = System.Drawing.Color.Lime
        Me.btn_OpenAdvanceSQLCommand.Location = New System.Drawing.Point(566, 35)
        Me.btn_OpenAdvanceSQLCommand.Name = "btn_OpenAdvanceSQLCommand"
        Me.btn_OpenAdvanceSQLCommand.Size = New System.Drawing.Size(92, 20)
        Me.btn_OpenAdvanceSQLCommand.TabIndex = 93
        Me.btn_OpenAdvanceSQLCommand.Text = "Open Command"
        Me.btn_RunAdvanceSQLCommand.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_RunAdvanceSQLCommand.BackgroundImage = CType(resources.GetObject("btn_RunAdvanceSQLCommand.BackgroundImage"), System.Drawing.Image)
        Me.btn_RunAdvanceSQLCommand.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_RunAdvanceSQLCommand.GlowColor = System.Drawing.Color.Lime
        Me.btn_RunAdvanceSQLCommand.Location = New System.Drawing.Point(566, 14)
        Me.btn_RunAdvanceSQLCommand.Name = "btn_RunAdvanceSQLCommand"
        Me.btn_RunAdvanceSQLCommand.Size = New System.Drawing.Size(92, 20)
        Me.btn_RunAdvanceSQLCommand.TabIndex = 92
        Me.btn_RunAdvanceSQLCommand.Text = "Run Command"
        Me.rtxt_SQLCommandLine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rtxt_SQLCommandLine.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtxt_SQLCommandLine.Location = New System.Drawing.Point(6, 14)
        Me.rtxt_SQLCommandLine.Name = "rtxt_SQLCommandLine"
        Me.rtxt_SQLCommandLine.Size = New System.Drawing.Size(555, 80)
        Me.rtxt_SQLCommandLine.TabIndex = 3
        Me.rtxt_SQLCommandLine.Text = ""
        Me.lbl_AdvancedToolMessage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_AdvancedToolMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_AdvancedToolMessage.ForeColor = System.Drawing.Color.Lime
        Me.lbl_AdvancedToolMessage.Location = New System.Drawing.Point(6, 96)
        Me.lbl_AdvancedToolMessage.Name = "lbl_AdvancedToolMessage"
        Me.lbl_AdvancedToolMessage.Size = New System.Drawing.Size(555, 15)
        Me.lbl_AdvancedToolMessage.TabIndex = 26
        Me.lbl_AdvancedToolMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DGV_Advance.AllowUserToAddRows = False
        Me.DGV_Advance.AllowUserToDeleteRows = False
        Me.DGV_Advance.AllowUserToOrderColumns = True
        Me.DGV_Advance.AllowUserToResizeRows = False
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.Color.Lime
        Me.DGV_Advance.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle26
        Me.DGV_Advance.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_Advance.BackgroundColor = System.Drawing.Color.Black
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Advance.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle27
        Me.DGV_Advance.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Advance.DefaultCellStyle = DataGridViewCellStyle28
        Me.DGV_Advance.GridColor = System.Drawing.Color.White
        Me.DGV_Advance.Location = New System.Drawing.Point(-1, 116)
        Me.DGV_Advance.Name = "DGV_Advance"
        Me.DGV_Advance.ReadOnly = True
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Advance.RowHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.DGV_Advance.RowHeadersVisible = False
        Me.DGV_Advance.RowHeadersWidth = 20
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.Color.Lime
        Me.DGV_Advance.RowsDefaultCellStyle = DataGridViewCellStyle30
        Me.DGV_Advance.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Advance.Size = New System.Drawing.Size(1356, 414)
        Me.DGV_Advance.TabIndex = 26
        Me.tab_Notes.BackColor = System.Drawing.Color.Silver
        Me.tab_Notes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tab_Notes.Controls.Add(Me.Panel11)
        Me.tab_Notes.Location = New System.Drawing.Point(4, 22)
        Me.tab_Notes.Name = "tab_Notes"
        Me.tab_Notes.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_Notes.Size = New System.Drawing.Size(1354, 552)
        Me.tab_Notes.TabIndex = 4
        Me.tab_Notes.Text = "Notes"
        Me.tab_Notes.UseVisualStyleBackColor = True
        Me.Panel11.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel11.BackColor = System.Drawing.Color.Black
        Me.Panel11.BackgroundImage = CType(resources.GetObject("Panel11.BackgroundImage"), System.Drawing.Image)
        Me.Panel11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.GroupBox8)
        Me.Panel11.Location = New System.Drawing.Point(-1, -1)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(1354, 574)
        Me.Panel11.TabIndex = 15
        Me.GroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox8.Controls.Add(Me.btn_RefreshNotes)
        Me.GroupBox8.Controls.Add(Me.btn_CancelNotes)
        Me.GroupBox8.Controls.Add(Me.btn_SaveNotes)
        Me.GroupBox8.Controls.Add(Me.btn_EditNote)
        Me.GroupBox8.Controls.Add(Me.rtxt_Notes)
        Me.GroupBox8.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox8.Location = New System.Drawing.Point(-1, 0)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(402, 572)
        Me.GroupBox8.TabIndex = 15
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Note"
        Me.btn_RefreshNotes.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_RefreshNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_RefreshNotes.BackgroundImage = CType(resources.GetObject("btn_RefreshNotes.BackgroundImage"), System.Drawing.Image)
        Me.btn_RefreshNotes.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_RefreshNotes.GlowColor = System.Drawing.Color.Lime
        Me.btn_RefreshNotes.Location = New System.Drawing.Point(303, 19)
        Me.btn_RefreshNotes.Name = "btn_RefreshNotes"
        Me.btn_RefreshNotes.Size = New System.Drawing.Size(93, 20)
        Me.btn_RefreshNotes.TabIndex = 109
        Me.btn_RefreshNotes.Text = "Refresh"
        Me.btn_CancelNotes.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_CancelNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_CancelNotes.BackgroundImage = CType(resources.GetObject("btn_CancelNotes.BackgroundImage"), System.Drawing.Image)
        Me.btn_CancelNotes.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_CancelNotes.GlowColor = System.Drawing.Color.Lime
        Me.btn_CancelNotes.Location = New System.Drawing.Point(206, 19)
        Me.btn_CancelNotes.Name = "btn_CancelNotes"
        Me.btn_CancelNotes.Size = New System.Drawing.Size(93, 20)
        Me.btn_CancelNotes.TabIndex = 108
        Me.btn_CancelNotes.Text = "Cancel"
        Me.btn_SaveNotes.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_SaveNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_SaveNotes.BackgroundImage = CType(resources.GetObject("btn_SaveNotes.BackgroundImage"), System.Drawing.Image)
        Me.btn_SaveNotes.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_SaveNotes.GlowColor = System.Drawing.Color.Lime
        Me.btn_SaveNotes.Location = New System.Drawing.Point(107, 19)
        Me.btn_SaveNotes.Name = "btn_SaveNotes"
        Me.btn_SaveNotes.Size = New System.Drawing.Size(93, 20)
        Me.btn_SaveNotes.TabIndex = 107
        Me.btn_SaveNotes.Text = "Save Note"
        Me.btn_EditNote.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_EditNote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_EditNote.BackgroundImage = CType(resources.GetObject("btn_EditNote.BackgroundImage"), System.Drawing.Image)
        Me.btn_EditNote.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_EditNote.GlowColor = System.Drawing.Color.Lime
        Me.btn_EditNote.Location = New System.Drawing.Point(8, 19)
        Me.btn_EditNote.Name = "btn_EditNote"
        Me.btn_EditNote.Size = New System.Drawing.Size(93, 20)
        Me.btn_EditNote.TabIndex = 106
        Me.btn_EditNote.Text = "Edit Note"
        Me.rtxt_Notes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rtxt_Notes.BackColor = System.Drawing.Color.Silver
        Me.rtxt_Notes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtxt_Notes.ForeColor = System.Drawing.Color.Black
        Me.rtxt_Notes.Location = New System.Drawing.Point(6, 44)
        Me.rtxt_Notes.Name = "rtxt_Notes"
        Me.rtxt_Notes.Size = New System.Drawing.Size(390, 522)
        Me.rtxt_Notes.TabIndex = 10
        Me.rtxt_Notes.Text = ""
        Me.ToolStripStatusLabel1.AutoSize = False
        Me.ToolStripStatusLabel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.Raised
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.Yellow
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(53, 17)
        Me.ToolStripStatusLabel1.Text = "Status:"
        Me.MainStatusBarText2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.MainStatusBarText2.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.MainStatusBarText2.ForeColor = System.Drawing.Color.Lime
        Me.MainStatusBarText2.Name = "MainStatusBarText2"
        Me.MainStatusBarText2.Size = New System.Drawing.Size(1051, 17)
        Me.MainStatusBarText2.Spring = True
        Me.MainStatusBarText2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MainStatusBarLabel.AutoSize = False
        Me.MainStatusBarLabel.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.MainStatusBarLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainStatusBarLabel.ForeColor = System.Drawing.Color.Yellow
        Me.MainStatusBarLabel.Name = "MainStatusBarLabel"
        Me.MainStatusBarLabel.Size = New System.Drawing.Size(53, 19)
        Me.MainStatusBarLabel.Text = "Status:"
        Me.MainStatusBarLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.MainStatusBarText.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.MainStatusBarText.ForeColor = System.Drawing.Color.Lime
        Me.MainStatusBarText.Name = "MainStatusBarText"
        Me.MainStatusBarText.Size = New System.Drawing.Size(1051, 19)
        Me.MainStatusBarText.Spring = True
        Me.MainStatusBarText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_PopUpMenu.AccessibleName = ""
        Me.bt_PopUpMenu.BackColor = System.Drawing.Color.White
        Me.bt_PopUpMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_PopUpMenu.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_PopUpMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.bt_PopUpMenu_Find, Me.bt_PopUpMenu_SelectAll, Me.ToolStripSeparator1, Me.bt_PopUpMenu_AddSymbolsData, Me.bt_PopUpMenu_UpdateSymbolsData, Me.bt_PopUpMenu_Delete, Me.ToolStripSeparator3, Me.bt_PopUpMenu_Export, Me.ToolStripSeparator9, Me.bt_PopUpMenu_RefreshTable})
        Me.bt_PopUpMenu.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Table
        Me.bt_PopUpMenu.Name = "PopUpMenu"
        Me.bt_PopUpMenu.Size = New System.Drawing.Size(189, 176)
        Me.bt_PopUpMenu_Find.AccessibleName = "popupFind"
        Me.bt_PopUpMenu_Find.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.bt_PopUpMenu_Find.Name = "bt_PopUpMenu_Find"
        Me.bt_PopUpMenu_Find.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.bt_PopUpMenu_Find.ShowShortcutKeys = False
        Me.bt_PopUpMenu_Find.Size = New System.Drawing.Size(188, 22)
        Me.bt_PopUpMenu_Find.Text = "Find"
        Me.bt_PopUpMenu_SelectAll.Name = "bt_PopUpMenu_SelectAll"
        Me.bt_PopUpMenu_SelectAll.Size = New System.Drawing.Size(188, 22)
        Me.bt_PopUpMenu_SelectAll.Text = "Select All"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(185, 6)
        Me.bt_PopUpMenu_AddSymbolsData.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.bt_PopUpMenu_AddSymbolsData.Name = "bt_PopUpMenu_AddSymbolsData"
        Me.bt_PopUpMenu_AddSymbolsData.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.bt_PopUpMenu_AddSymbolsData.ShowShortcutKeys = False
        Me.bt_PopUpMenu_AddSymbolsData.Size = New System.Drawing.Size(188, 22)
        Me.bt_PopUpMenu_AddSymbolsData.Text = "Add Symbol(s) && Data"
        Me.bt_PopUpMenu_UpdateSymbolsData.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.bt_PopUpMenu_UpdateSymbolsData.Name = "bt_PopUpMenu_UpdateSymbolsData"
        Me.bt_PopUpMenu_UpdateSymbolsData.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.bt_PopUpMenu_UpdateSymbolsData.ShowShortcutKeys = False
        Me.bt_PopUpMenu_UpdateSymbolsData.Size = New System.Drawing.Size(188, 22)
        Me.bt_PopUpMenu_UpdateSymbolsData.Text = "Update Selection"
        Me.bt_PopUpMenu_Delete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.bt_PopUpMenu_Delete.Name = "bt_PopUpMenu_Delete"
        Me.bt_PopUpMenu_Delete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.bt_PopUpMenu_Delete.ShowShortcutKeys = False
        Me.bt_PopUpMenu_Delete.Size = New System.Drawing.Size(188, 22)
        Me.bt_PopUpMenu_Delete.Text = "Delete Selection"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(185, 6)
        Me.bt_PopUpMenu_Export.Name = "bt_PopUpMenu_Export"
        Me.bt_PopUpMenu_Export.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.bt_PopUpMenu_Export.ShowShortcutKeys = False
        Me.bt_PopUpMenu_Export.Size = New System.Drawing.Size(188, 22)
        Me.bt_PopUpMenu_Export.Text = "Export Table (CSV)"
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(185, 6)
        Me.bt_PopUpMenu_RefreshTable.Name = "bt_PopUpMenu_RefreshTable"
        Me.bt_PopUpMenu_RefreshTable.Size = New System.Drawing.Size(188, 22)
        Me.bt_PopUpMenu_RefreshTable.Text = "Refresh Table"
        Me.SplitTable_PopUpMenu.AccessibleName = ""
        Me.SplitTable_PopUpMenu.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SplitTable_PopUpMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SplitTable_PopUpMenu_Find, Me.SplitTable_PopUpMenu_SelectAll, Me.ToolStripSeparator2, Me.SplitTable_PopUpMenu_Delete, Me.ToolStripSeparator7, Me.SplitTable_PopUpMenu_Export, Me.SplitTable_PopUpMenu_RefreshTable})
        Me.SplitTable_PopUpMenu.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Table
        Me.SplitTable_PopUpMenu.Name = "PopUpMenu"
        Me.SplitTable_PopUpMenu.Size = New System.Drawing.Size(171, 126)
        Me.SplitTable_PopUpMenu_Find.Name = "SplitTable_PopUpMenu_Find"
        Me.SplitTable_PopUpMenu_Find.Size = New System.Drawing.Size(170, 22)
        Me.SplitTable_PopUpMenu_Find.Text = "Find"
        Me.SplitTable_PopUpMenu_SelectAll.Name = "SplitTable_PopUpMenu_SelectAll"
        Me.SplitTable_PopUpMenu_SelectAll.Size = New System.Drawing.Size(170, 22)
        Me.SplitTable_PopUpMenu_SelectAll.Text = "Select All"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(167, 6)
        Me.SplitTable_PopUpMenu_Delete.Name = "SplitTable_PopUpMenu_Delete"
        Me.SplitTable_PopUpMenu_Delete.Size = New System.Drawing.Size(170, 22)
        Me.SplitTable_PopUpMenu_Delete.Text = "Delete Selection"
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(167, 6)
        Me.SplitTable_PopUpMenu_Export.Name = "SplitTable_PopUpMenu_Export"
        Me.SplitTable_PopUpMenu_Export.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.SplitTable_PopUpMenu_Export.ShowShortcutKeys = False
        Me.SplitTable_PopUpMenu_Export.Size = New System.Drawing.Size(170, 22)
        Me.SplitTable_PopUpMenu_Export.Text = "Export Table (CSV)"
        Me.SplitTable_PopUpMenu_RefreshTable.Name = "SplitTable_PopUpMenu_RefreshTable"
        Me.SplitTable_PopUpMenu_RefreshTable.Size = New System.Drawing.Size(170, 22)
        Me.SplitTable_PopUpMenu_RefreshTable.Text = "Refresh Table"
        Me.at_PopUpMenu.AccessibleName = ""
        Me.at_PopUpMenu.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.at_PopUpMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.at_PopUpMenu_Find, Me.at_PopUpMenu_SelectAll, Me.ToolStripSeparator4, Me.at_PopUpMenu_AddSymbolsData, Me.at_PopUpMenu_Update, Me.at_PopUpMenu_Delete, Me.ToolStripSeparator5, Me.at_PopUpMenu_Export, Me.ToolStripSeparator6, Me.at_PopUpMenu_RefreshTable})
        Me.at_PopUpMenu.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Table
        Me.at_PopUpMenu.Name = "PopUpMenu"
        Me.at_PopUpMenu.Size = New System.Drawing.Size(189, 176)
        Me.at_PopUpMenu_Find.AccessibleName = "popupFind"
        Me.at_PopUpMenu_Find.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.at_PopUpMenu_Find.Name = "at_PopUpMenu_Find"
        Me.at_PopUpMenu_Find.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.at_PopUpMenu_Find.ShowShortcutKeys = False
        Me.at_PopUpMenu_Find.Size = New System.Drawing.Size(188, 22)
        Me.at_PopUpMenu_Find.Text = "Find"
        Me.at_PopUpMenu_SelectAll.Name = "at_PopUpMenu_SelectAll"
        Me.at_PopUpMenu_SelectAll.Size = New System.Drawing.Size(188, 22)
        Me.at_PopUpMenu_SelectAll.Text = "Select All"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(185, 6)
        Me.at_PopUpMenu_AddSymbolsData.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.at_PopUpMenu_AddSymbolsData.Name = "at_PopUpMenu_AddSymbolsData"
        Me.at_PopUpMenu_AddSymbolsData.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.at_PopUpMenu_AddSymbolsData.ShowShortcutKeys = False
        Me.at_PopUpMenu_AddSymbolsData.Size = New System.Drawing.Size(188, 22)
        Me.at_PopUpMenu_AddSymbolsData.Text = "Add Symbol(s) && Data"
        Me.at_PopUpMenu_Update.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.at_PopUpMenu_Update.Name = "at_PopUpMenu_Update"
        Me.at_PopUpMenu_Update.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.at_PopUpMenu_Update.ShowShortcutKeys = False
        Me.at_PopUpMenu_Update.Size = New System.Drawing.Size(188, 22)
        Me.at_PopUpMenu_Update.Text = "Update Selection"
        Me.at_PopUpMenu_Delete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.at_PopUpMenu_Delete.Name = "at_PopUpMenu_Delete"
        Me.at_PopUpMenu_Delete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.at_PopUpMenu_Delete.ShowShortcutKeys = False
        Me.at_PopUpMenu_Delete.Size = New System.Drawing.Size(188, 22)
        Me.at_PopUpMenu_Delete.Text = "Delete Selection"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(185, 6)
        Me.at_PopUpMenu_Export.Name = "at_PopUpMenu_Export"
        Me.at_PopUpMenu_Export.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.at_PopUpMenu_Export.ShowShortcutKeys = False
        Me.at_PopUpMenu_Export.Size = New System.Drawing.Size(188, 22)
        Me.at_PopUpMenu_Export.Text = "Export Table (CSV)"
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(185, 6)
        Me.at_PopUpMenu_RefreshTable.Name = "at_PopUpMenu_RefreshTable"
        Me.at_PopUpMenu_RefreshTable.Size = New System.Drawing.Size(188, 22)
        Me.at_PopUpMenu_RefreshTable.Text = "Refresh Table"
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem2})
        Me.ToolStripMenuItem1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(38, 19)
        Me.ToolStripMenuItem1.Text = "&File"
        Me.ExitToolStripMenuItem2.Name = "ExitToolStripMenuItem2"
        Me.ExitToolStripMenuItem2.Size = New System.Drawing.Size(95, 22)
        Me.ExitToolStripMenuItem2.Text = "E&xit"
        Me.ToolStripMenuItem2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(74, 19)
        Me.ToolStripMenuItem2.Text = "&Configure"
        Me.ServerTasksToolStripMenuItem1.Name = "ServerTasksToolStripMenuItem1"
        Me.ServerTasksToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.ServerTasksToolStripMenuItem1.Text = "Server &Tasks"
        Me.ServerModeToolStripMenuItem1.Name = "ServerModeToolStripMenuItem1"
        Me.ServerModeToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.ServerModeToolStripMenuItem1.Text = "Server &Mode"
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutStocksLanriDorToolStripMenuItem1})
        Me.ToolStripMenuItem3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(45, 19)
        Me.ToolStripMenuItem3.Text = "&Help"
        Me.AboutStocksLanriDorToolStripMenuItem1.Name = "AboutStocksLanriDorToolStripMenuItem1"
        Me.AboutStocksLanriDorToolStripMenuItem1.Size = New System.Drawing.Size(210, 22)
        Me.AboutStocksLanriDorToolStripMenuItem1.Text = "&About Stocks LanriDor"
        Me.timer_Time.Enabled = True
        Me.Menu_File.Name = "Menu_File"
        Me.Menu_File.Size = New System.Drawing.Size(37, 19)
        Me.Menu_File.Text = "File"
        Me.Menu_Configure.Name = "Menu_Configure"
        Me.Menu_Configure.Size = New System.Drawing.Size(72, 19)
        Me.Menu_Configure.Text = "Configure"
        Me.Menu_Help.Name = "Menu_Help"
        Me.Menu_Help.Size = New System.Drawing.Size(44, 19)
        Me.Menu_Help.Text = "Help"
        Me.Menu_File_Exit.Name = "Menu_File_Exit"
        Me.Menu_File_Exit.Size = New System.Drawing.Size(152, 22)
        Me.Menu_File_Exit.Text = "E&xit"
        Me.Menu_Configure_ServerTasks.Name = "Menu_Configure_ServerTasks"
        Me.Menu_Configure_ServerTasks.Size = New System.Drawing.Size(152, 22)
        Me.Menu_Configure_ServerTasks.Text = "Server &Tasks"
        Me.Menu_Configure_ServerMode.Name = "Menu_Configure_ServerMode"
        Me.Menu_Configure_ServerMode.Size = New System.Drawing.Size(152, 22)
        Me.Menu_Configure_ServerMode.Text = "Server &Mode"
        Me.Menu_Help_About.Name = "Menu_Help_About"
        Me.Menu_Help_About.Size = New System.Drawing.Size(152, 22)
        Me.Menu_Help_About.Text = "&About"
        Me.FileToolStripMenuItem2.Name = "FileToolStripMenuItem2"
        Me.FileToolStripMenuItem2.Size = New System.Drawing.Size(37, 19)
        Me.FileToolStripMenuItem2.Text = "File"
        Me.ConfigureToolStripMenuItem2.Name = "ConfigureToolStripMenuItem2"
        Me.ConfigureToolStripMenuItem2.Size = New System.Drawing.Size(72, 19)
        Me.ConfigureToolStripMenuItem2.Text = "Configure"
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.Size = New System.Drawing.Size(44, 19)
        Me.HelpToolStripMenuItem1.Text = "Help"
        Me.FileToolStripMenuItem3.Name = "FileToolStripMenuItem3"
        Me.FileToolStripMenuItem3.Size = New System.Drawing.Size(37, 19)
        Me.FileToolStripMenuItem3.Text = "File"
        Me.FileToolStripMenuItem4.Name = "FileToolStripMenuItem4"
        Me.FileToolStripMenuItem4.Size = New System.Drawing.Size(37, 19)
        Me.FileToolStripMenuItem4.Text = "File"
        Me.lbl_Clock.BackColor = System.Drawing.Color.Black
        Me.lbl_Clock.BackgroundImage = CType(resources.GetObject("lbl_Clock.BackgroundImage"), System.Drawing.Image)
        Me.lbl_Clock.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.lbl_Clock.Enabled = False
        Me.lbl_Clock.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lbl_Clock.FlatAppearance.BorderSize = 0
        Me.lbl_Clock.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_Clock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Clock.ForeColor = System.Drawing.Color.Blue
        Me.lbl_Clock.Location = New System.Drawing.Point(1119, 23)
        Me.lbl_Clock.Name = "lbl_Clock"
        Me.lbl_Clock.Size = New System.Drawing.Size(242, 23)
        Me.lbl_Clock.TabIndex = 9
        Me.lbl_Clock.Text = "Clock goes here!"
        Me.lbl_Clock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Clock.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.lbl_Clock.UseVisualStyleBackColor = False
        Me.MenuStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.BackColor = System.Drawing.Color.Gray
        Me.MenuStrip1.BackgroundImage = CType(resources.GetObject("MenuStrip1.BackgroundImage"), System.Drawing.Image)
        Me.MenuStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MainMenu_File, Me.MainMenu_Configure, Me.MainMenu_Help})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 23)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MenuStrip1.Size = New System.Drawing.Size(1362, 23)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "Menu_Main"
        Me.MainMenu_File.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.MainMenu_File.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MainMenu_File_Exit})
        Me.MainMenu_File.Name = "MainMenu_File"
        Me.MainMenu_File.Size = New System.Drawing.Size(37, 19)
        Me.MainMenu_File.Text = "File"
        Me.MainMenu_File_Exit.Name = "MainMenu_File_Exit"
        Me.MainMenu_File_Exit.Size = New System.Drawing.Size(92, 22)
        Me.MainMenu_File_Exit.Text = "E&xit"
        Me.MainMenu_File_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MainMenu_Configure.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MainMenu_Configure_ServerTasks, Me.MainMenu_Configure_ServerMode})
        Me.MainMenu_Configure.Name = "MainMenu_Configure"
        Me.MainMenu_Configure.Size = New System.Drawing.Size(72, 19)
        Me.MainMenu_Configure.Text = "Configure"
        Me.MainMenu_Configure_ServerTasks.Name = "MainMenu_Configure_ServerTasks"
        Me.MainMenu_Configure_ServerTasks.Size = New System.Drawing.Size(140, 22)
        Me.MainMenu_Configure_ServerTasks.Text = "Server &Tasks"
        Me.MainMenu_Configure_ServerMode.Name = "MainMenu_Configure_ServerMode"
        Me.MainMenu_Configure_ServerMode.Size = New System.Drawing.Size(140, 22)
        Me.MainMenu_Configure_ServerMode.Text = "Server &Mode"
        Me.MainMenu_Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MainMenu_Help_About})
        Me.MainMenu_Help.Name = "MainMenu_Help"
        Me.MainMenu_Help.Size = New System.Drawing.Size(44, 19)
        Me.MainMenu_Help.Text = "Help"
        Me.MainMenu_Help_About.Name = "MainMenu_Help_About"
        Me.MainMenu_Help_About.Size = New System.Drawing.Size(107, 22)
        Me.MainMenu_Help_About.Text = "&About"
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.BackgroundImage = CType(resources.GetObject("Panel4.BackgroundImage"), System.Drawing.Image)
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.lbl_TitleBar)
        Me.Panel4.Controls.Add(Me.btn_MinimizeApplication)
        Me.Panel4.Controls.Add(Me.btn_ExitApplication)
        Me.Panel4.Controls.Add(Me.PictureBox2)
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1362, 23)
        Me.Panel4.TabIndex = 3
        Me.lbl_TitleBar.BackColor = System.Drawing.Color.Black
        Me.lbl_TitleBar.BackgroundImage = CType(resources.GetObject("lbl_TitleBar.BackgroundImage"), System.Drawing.Image)
        Me.lbl_TitleBar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.lbl_TitleBar.Enabled = False
        Me.lbl_TitleBar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lbl_TitleBar.FlatAppearance.BorderSize = 0
        Me.lbl_TitleBar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_TitleBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TitleBar.ForeColor = System.Drawing.Color.Yellow
        Me.lbl_TitleBar.Location = New System.Drawing.Point(25, 0)
        Me.lbl_TitleBar.Name = "lbl_TitleBar"
        Me.lbl_TitleBar.Size = New System.Drawing.Size(242, 23)
        Me.lbl_TitleBar.TabIndex = 8
        Me.lbl_TitleBar.Text = "Stocks LanriDor"
        Me.lbl_TitleBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_TitleBar.UseVisualStyleBackColor = False
        Me.btn_MinimizeApplication.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_MinimizeApplication.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_MinimizeApplication.AnimateGlow = True
        Me.btn_MinimizeApplication.BackColor = System.Drawing.Color.Blue
        Me.btn_MinimizeApplication.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_MinimizeApplication.CornerRadius = 20
        Me.btn_MinimizeApplication.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_MinimizeApplication.GlowColor = System.Drawing.Color.Yellow
        Me.btn_MinimizeApplication.Location = New System.Drawing.Point(1317, 0)
        Me.btn_MinimizeApplication.Name = "btn_MinimizeApplication"
        Me.btn_MinimizeApplication.Size = New System.Drawing.Size(21, 21)
        Me.btn_MinimizeApplication.TabIndex = 7
        Me.btn_MinimizeApplication.Text = "-"
        Me.btn_MinimizeApplication.UseCompatibleTextRendering = True
        Me.btn_ExitApplication.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_ExitApplication.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_ExitApplication.AnimateGlow = True
        Me.btn_ExitApplication.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_ExitApplication.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_ExitApplication.CornerRadius = 3
        Me.btn_ExitApplication.GlowColor = System.Drawing.Color.Red
        Me.btn_ExitApplication.Location = New System.Drawing.Point(1339, 0)
        Me.btn_ExitApplication.Name = "btn_ExitApplication"
        Me.btn_ExitApplication.Size = New System.Drawing.Size(21, 21)
        Me.btn_ExitApplication.TabIndex = 6
        Me.btn_ExitApplication.Text = "x"
        Me.btn_ExitApplication.UseCompatibleTextRendering = True
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Location = New System.Drawing.Point(-1, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(23, 23)
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        Me.SingleView_PopUpMenu.AccessibleName = ""
        Me.SingleView_PopUpMenu.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SingleView_PopUpMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SingleView_PopUpMenu_ExportTable})
        Me.SingleView_PopUpMenu.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Table
        Me.SingleView_PopUpMenu.Name = "PopUpMenu"
        Me.SingleView_PopUpMenu.Size = New System.Drawing.Size(178, 26)
        Me.SingleView_PopUpMenu_ExportTable.Name = "SingleView_PopUpMenu_ExportTable"
        Me.SingleView_PopUpMenu_ExportTable.Size = New System.Drawing.Size(177, 22)
        Me.SingleView_PopUpMenu_ExportTable.Text = "Export Table (CSV)"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1362, 627)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbl_Clock)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Panel4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FRM_MAIN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stocks LanriDor"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tab_ManageSplitData.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.dgSplit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.tab_Home.ResumeLayout(False)
        CType(Me.DGV_Background, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_LoadData.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.gb_BasicDataTable.ResumeLayout(False)
        Me.gb_MainDataTable.ResumeLayout(False)
        Me.tab_ManageMainData.ResumeLayout(False)
        CType(Me.DGV_SingleView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DGV_Main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_GetQuote.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.img1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.img3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.img2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_Tools.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.DGV_Advance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_Notes.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.bt_PopUpMenu.ResumeLayout(False)
        Me.SplitTable_PopUpMenu.ResumeLayout(False)
        Me.at_PopUpMenu.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SingleView_PopUpMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub
End Class
