Partial Class FRM_MAIN
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_MAIN))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.qt_operator1.Location = New System.Drawing.Point(354, 31)
        Me.qt_operator1.Name = "qt_operator1"
        Me.qt_operator1.Size = New System.Drawing.Size(106, 21)
        Me.qt_operator1.Sorted = True
        Me.qt_operator1.TabIndex = 71
        '
        'qt_logic2
        '
        Me.qt_logic2.BackColor = System.Drawing.Color.White
        Me.qt_logic2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qt_logic2.ForeColor = System.Drawing.Color.Black
        Me.qt_logic2.FormattingEnabled = True
        Me.qt_logic2.Items.AddRange(New Object() {"", "AND", "OR"})
        Me.qt_logic2.Location = New System.Drawing.Point(648, 52)
        Me.qt_logic2.Name = "qt_logic2"
        Me.qt_logic2.Size = New System.Drawing.Size(49, 21)
        Me.qt_logic2.Sorted = True
        Me.qt_logic2.TabIndex = 78
        '
        'qt_value1
        '
        Me.qt_value1.BackColor = System.Drawing.Color.White
        Me.qt_value1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.qt_value1.ForeColor = System.Drawing.Color.Black
        Me.qt_value1.Location = New System.Drawing.Point(461, 31)
        Me.qt_value1.MaxLength = 30
        Me.qt_value1.Multiline = True
        Me.qt_value1.Name = "qt_value1"
        Me.qt_value1.Size = New System.Drawing.Size(187, 21)
        Me.qt_value1.TabIndex = 72
        Me.qt_value1.WordWrap = False
        '
        'qt_value3
        '
        Me.qt_value3.BackColor = System.Drawing.Color.White
        Me.qt_value3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.qt_value3.ForeColor = System.Drawing.Color.Black
        Me.qt_value3.Location = New System.Drawing.Point(461, 73)
        Me.qt_value3.MaxLength = 30
        Me.qt_value3.Multiline = True
        Me.qt_value3.Name = "qt_value3"
        Me.qt_value3.Size = New System.Drawing.Size(187, 21)
        Me.qt_value3.TabIndex = 77
        Me.qt_value3.WordWrap = False
        '
        'qt_logic1
        '
        Me.qt_logic1.BackColor = System.Drawing.Color.White
        Me.qt_logic1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qt_logic1.ForeColor = System.Drawing.Color.Black
        Me.qt_logic1.FormattingEnabled = True
        Me.qt_logic1.Items.AddRange(New Object() {"", "AND", "OR"})
        Me.qt_logic1.Location = New System.Drawing.Point(648, 31)
        Me.qt_logic1.Name = "qt_logic1"
        Me.qt_logic1.Size = New System.Drawing.Size(49, 21)
        Me.qt_logic1.Sorted = True
        Me.qt_logic1.TabIndex = 73
        '
        'qt_value2
        '
        Me.qt_value2.BackColor = System.Drawing.Color.White
        Me.qt_value2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.qt_value2.ForeColor = System.Drawing.Color.Black
        Me.qt_value2.Location = New System.Drawing.Point(461, 52)
        Me.qt_value2.MaxLength = 30
        Me.qt_value2.Multiline = True
        Me.qt_value2.Name = "qt_value2"
        Me.qt_value2.Size = New System.Drawing.Size(187, 21)
        Me.qt_value2.TabIndex = 76
        Me.qt_value2.WordWrap = False
        '
        'qt_operator2
        '
        Me.qt_operator2.BackColor = System.Drawing.Color.White
        Me.qt_operator2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qt_operator2.ForeColor = System.Drawing.Color.Black
        Me.qt_operator2.FormattingEnabled = True
        Me.qt_operator2.Items.AddRange(New Object() {"", "<", "<=", "<>", "=", ">", ">=", "LIKE", "STARTS WITH"})
        Me.qt_operator2.Location = New System.Drawing.Point(354, 52)
        Me.qt_operator2.Name = "qt_operator2"
        Me.qt_operator2.Size = New System.Drawing.Size(106, 21)
        Me.qt_operator2.Sorted = True
        Me.qt_operator2.TabIndex = 74
        '
        'qt_operator3
        '
        Me.qt_operator3.BackColor = System.Drawing.Color.White
        Me.qt_operator3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qt_operator3.ForeColor = System.Drawing.Color.Black
        Me.qt_operator3.FormattingEnabled = True
        Me.qt_operator3.Items.AddRange(New Object() {"", "<", "<=", "<>", "=", ">", ">=", "LIKE", "STARTS WITH"})
        Me.qt_operator3.Location = New System.Drawing.Point(354, 73)
        Me.qt_operator3.Name = "qt_operator3"
        Me.qt_operator3.Size = New System.Drawing.Size(106, 21)
        Me.qt_operator3.Sorted = True
        Me.qt_operator3.TabIndex = 75
        '
        'Label77
        '
        Me.Label77.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label77.BackColor = System.Drawing.Color.Black
        Me.Label77.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label77.ForeColor = System.Drawing.Color.Yellow
        Me.Label77.Location = New System.Drawing.Point(-1, 531)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(67, 21)
        Me.Label77.TabIndex = 85
        Me.Label77.Text = "Add Job:"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DGV_Main
        '
        Me.DGV_Main.AllowUserToAddRows = False
        Me.DGV_Main.AllowUserToDeleteRows = False
        Me.DGV_Main.AllowUserToOrderColumns = True
        Me.DGV_Main.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Lime
        Me.DGV_Main.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_Main.BackgroundColor = System.Drawing.Color.Black
        Me.DGV_Main.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DGV_Main.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Main.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DGV_Main.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Main.DefaultCellStyle = DataGridViewCellStyle6
        Me.DGV_Main.GridColor = System.Drawing.Color.White
        Me.DGV_Main.Location = New System.Drawing.Point(0, 118)
        Me.DGV_Main.Name = "DGV_Main"
        Me.DGV_Main.ReadOnly = True
        Me.DGV_Main.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Main.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGV_Main.RowHeadersVisible = False
        Me.DGV_Main.RowHeadersWidth = 20
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Lime
        Me.DGV_Main.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DGV_Main.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Main.Size = New System.Drawing.Size(1050, 413)
        Me.DGV_Main.TabIndex = 61
        '
        'tab_GetQuote
        '
        Me.tab_GetQuote.BackColor = System.Drawing.Color.Black
        Me.tab_GetQuote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tab_GetQuote.Controls.Add(Me.Panel8)
        Me.tab_GetQuote.Location = New System.Drawing.Point(4, 22)
        Me.tab_GetQuote.Name = "tab_GetQuote"
        Me.tab_GetQuote.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_GetQuote.Size = New System.Drawing.Size(1354, 552)
        Me.tab_GetQuote.TabIndex = 3
        Me.tab_GetQuote.Text = "Get Quote"
        '
        'Panel8
        '
        Me.Panel8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel8.BackgroundImage = CType(resources.GetObject("Panel8.BackgroundImage"), System.Drawing.Image)
        Me.Panel8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.btn_GetQuote)
        Me.Panel8.Controls.Add(Me.lbl_QuoteMessage)
        Me.Panel8.Controls.Add(Me.Label17)
        Me.Panel8.Controls.Add(Me.Panel2)
        Me.Panel8.Controls.Add(Me.txt_Quote)
        Me.Panel8.Controls.Add(Me.Panel3)
        Me.Panel8.Controls.Add(Me.Panel1)
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1352, 550)
        Me.Panel8.TabIndex = 20
        '
        'btn_GetQuote
        '
        Me.btn_GetQuote.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_GetQuote.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btn_GetQuote.BackgroundImage = CType(resources.GetObject("btn_GetQuote.BackgroundImage"), System.Drawing.Image)
        Me.btn_GetQuote.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_GetQuote.GlowColor = System.Drawing.Color.Lime
        Me.btn_GetQuote.Location = New System.Drawing.Point(735, 37)
        Me.btn_GetQuote.Name = "btn_GetQuote"
        Me.btn_GetQuote.Size = New System.Drawing.Size(81, 20)
        Me.btn_GetQuote.TabIndex = 92
        Me.btn_GetQuote.Text = "Get Quote"
        '
        'lbl_QuoteMessage
        '
        Me.lbl_QuoteMessage.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbl_QuoteMessage.BackColor = System.Drawing.Color.Black
        Me.lbl_QuoteMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_QuoteMessage.ForeColor = System.Drawing.Color.Lime
        Me.lbl_QuoteMessage.Location = New System.Drawing.Point(226, 502)
        Me.lbl_QuoteMessage.Name = "lbl_QuoteMessage"
        Me.lbl_QuoteMessage.Size = New System.Drawing.Size(891, 20)
        Me.lbl_QuoteMessage.TabIndex = 19
        Me.lbl_QuoteMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.ForeColor = System.Drawing.Color.Yellow
        Me.Label17.Location = New System.Drawing.Point(524, 60)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(257, 16)
        Me.Label17.TabIndex = 18
        Me.Label17.Text = "(Enter up to 3 symbols separate by comma or space)"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel2.BackColor = System.Drawing.Color.Gray
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lbl1_EPS)
        Me.Panel2.Controls.Add(Me.lbl1_PE)
        Me.Panel2.Controls.Add(Me.lbl1_DivYield)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.Label37)
        Me.Panel2.Controls.Add(Me.lbl1_AvgVol)
        Me.Panel2.Controls.Add(Me.lbl_Stock1)
        Me.Panel2.Controls.Add(Me.lbl1_Volume)
        Me.Panel2.Controls.Add(Me.lbl1_MarketCap)
        Me.Panel2.Controls.Add(Me.lbl1_52wkRange)
        Me.Panel2.Controls.Add(Me.lbl1_PrevClose)
        Me.Panel2.Controls.Add(Me.lbl1_Open)
        Me.Panel2.Controls.Add(Me.lbl1_Bid)
        Me.Panel2.Controls.Add(Me.lbl1_Ask)
        Me.Panel2.Controls.Add(Me.lbl1_1yTargetEst)
        Me.Panel2.Controls.Add(Me.lbl1_DaysRange)
        Me.Panel2.Controls.Add(Me.lbl1_Change)
        Me.Panel2.Controls.Add(Me.lbl1_TradeTime)
        Me.Panel2.Controls.Add(Me.lbl1_LastTrade)
        Me.Panel2.Controls.Add(Me.img1)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Location = New System.Drawing.Point(226, 79)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(295, 420)
        Me.Panel2.TabIndex = 12
        '
        'lbl1_EPS
        '
        Me.lbl1_EPS.BackColor = System.Drawing.Color.Black
        Me.lbl1_EPS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl1_EPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1_EPS.ForeColor = System.Drawing.Color.Lime
        Me.lbl1_EPS.Location = New System.Drawing.Point(85, 274)
        Me.lbl1_EPS.Name = "lbl1_EPS"
        Me.lbl1_EPS.Size = New System.Drawing.Size(206, 17)
        Me.lbl1_EPS.TabIndex = 73
        Me.lbl1_EPS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl1_PE
        '
        Me.lbl1_PE.BackColor = System.Drawing.Color.Black
        Me.lbl1_PE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl1_PE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1_PE.ForeColor = System.Drawing.Color.Lime
        Me.lbl1_PE.Location = New System.Drawing.Point(85, 257)
        Me.lbl1_PE.Name = "lbl1_PE"
        Me.lbl1_PE.Size = New System.Drawing.Size(206, 17)
        Me.lbl1_PE.TabIndex = 72
        Me.lbl1_PE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl1_DivYield
        '
        Me.lbl1_DivYield.BackColor = System.Drawing.Color.Black
        Me.lbl1_DivYield.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl1_DivYield.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1_DivYield.ForeColor = System.Drawing.Color.Lime
        Me.lbl1_DivYield.Location = New System.Drawing.Point(85, 291)
        Me.lbl1_DivYield.Name = "lbl1_DivYield"
        Me.lbl1_DivYield.Size = New System.Drawing.Size(206, 17)
        Me.lbl1_DivYield.TabIndex = 71
        Me.lbl1_DivYield.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Location = New System.Drawing.Point(2, 291)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(77, 17)
        Me.Label23.TabIndex = 70
        Me.Label23.Text = "Div && Yield:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Location = New System.Drawing.Point(2, 274)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(77, 17)
        Me.Label24.TabIndex = 69
        Me.Label24.Text = "EPS (ttm):"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.SystemColors.Control
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.Location = New System.Drawing.Point(2, 257)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(77, 17)
        Me.Label37.TabIndex = 68
        Me.Label37.Text = "P/E (ttm):"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl1_AvgVol
        '
        Me.lbl1_AvgVol.BackColor = System.Drawing.Color.Black
        Me.lbl1_AvgVol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl1_AvgVol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1_AvgVol.ForeColor = System.Drawing.Color.Lime
        Me.lbl1_AvgVol.Location = New System.Drawing.Point(85, 223)
        Me.lbl1_AvgVol.Name = "lbl1_AvgVol"
        Me.lbl1_AvgVol.Size = New System.Drawing.Size(206, 17)
        Me.lbl1_AvgVol.TabIndex = 67
        Me.lbl1_AvgVol.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stock1
        '
        Me.lbl_Stock1.BackColor = System.Drawing.Color.Black
        Me.lbl_Stock1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Stock1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Stock1.ForeColor = System.Drawing.Color.Yellow
        Me.lbl_Stock1.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Stock1.Name = "lbl_Stock1"
        Me.lbl_Stock1.Size = New System.Drawing.Size(294, 17)
        Me.lbl_Stock1.TabIndex = 15
        Me.lbl_Stock1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl1_Volume
        '
        Me.lbl1_Volume.BackColor = System.Drawing.Color.Black
        Me.lbl1_Volume.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl1_Volume.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1_Volume.ForeColor = System.Drawing.Color.Lime
        Me.lbl1_Volume.Location = New System.Drawing.Point(85, 206)
        Me.lbl1_Volume.Name = "lbl1_Volume"
        Me.lbl1_Volume.Size = New System.Drawing.Size(206, 17)
        Me.lbl1_Volume.TabIndex = 66
        Me.lbl1_Volume.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl1_MarketCap
        '
        Me.lbl1_MarketCap.BackColor = System.Drawing.Color.Black
        Me.lbl1_MarketCap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl1_MarketCap.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1_MarketCap.ForeColor = System.Drawing.Color.Lime
        Me.lbl1_MarketCap.Location = New System.Drawing.Point(85, 240)
        Me.lbl1_MarketCap.Name = "lbl1_MarketCap"
        Me.lbl1_MarketCap.Size = New System.Drawing.Size(206, 17)
        Me.lbl1_MarketCap.TabIndex = 62
        Me.lbl1_MarketCap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl1_52wkRange
        '
        Me.lbl1_52wkRange.BackColor = System.Drawing.Color.Black
        Me.lbl1_52wkRange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl1_52wkRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1_52wkRange.ForeColor = System.Drawing.Color.Lime
        Me.lbl1_52wkRange.Location = New System.Drawing.Point(85, 189)
        Me.lbl1_52wkRange.Name = "lbl1_52wkRange"
        Me.lbl1_52wkRange.Size = New System.Drawing.Size(206, 17)
        Me.lbl1_52wkRange.TabIndex = 61
        Me.lbl1_52wkRange.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl1_PrevClose
        '
        Me.lbl1_PrevClose.BackColor = System.Drawing.Color.Black
        Me.lbl1_PrevClose.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl1_PrevClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1_PrevClose.ForeColor = System.Drawing.Color.Lime
        Me.lbl1_PrevClose.Location = New System.Drawing.Point(85, 77)
        Me.lbl1_PrevClose.Name = "lbl1_PrevClose"
        Me.lbl1_PrevClose.Size = New System.Drawing.Size(206, 17)
        Me.lbl1_PrevClose.TabIndex = 60
        Me.lbl1_PrevClose.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl1_Open
        '
        Me.lbl1_Open.BackColor = System.Drawing.Color.Black
        Me.lbl1_Open.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl1_Open.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1_Open.ForeColor = System.Drawing.Color.Lime
        Me.lbl1_Open.Location = New System.Drawing.Point(85, 94)
        Me.lbl1_Open.Name = "lbl1_Open"
        Me.lbl1_Open.Size = New System.Drawing.Size(206, 17)
        Me.lbl1_Open.TabIndex = 59
        Me.lbl1_Open.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl1_Bid
        '
        Me.lbl1_Bid.BackColor = System.Drawing.Color.Black
        Me.lbl1_Bid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl1_Bid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1_Bid.ForeColor = System.Drawing.Color.Lime
        Me.lbl1_Bid.Location = New System.Drawing.Point(85, 111)
        Me.lbl1_Bid.Name = "lbl1_Bid"
        Me.lbl1_Bid.Size = New System.Drawing.Size(206, 17)
        Me.lbl1_Bid.TabIndex = 58
        Me.lbl1_Bid.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl1_Ask
        '
        Me.lbl1_Ask.BackColor = System.Drawing.Color.Black
        Me.lbl1_Ask.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl1_Ask.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1_Ask.ForeColor = System.Drawing.Color.Lime
        Me.lbl1_Ask.Location = New System.Drawing.Point(85, 128)
        Me.lbl1_Ask.Name = "lbl1_Ask"
        Me.lbl1_Ask.Size = New System.Drawing.Size(206, 17)
        Me.lbl1_Ask.TabIndex = 57
        Me.lbl1_Ask.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl1_1yTargetEst
        '
        Me.lbl1_1yTargetEst.BackColor = System.Drawing.Color.Black
        Me.lbl1_1yTargetEst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl1_1yTargetEst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1_1yTargetEst.ForeColor = System.Drawing.Color.Lime
        Me.lbl1_1yTargetEst.Location = New System.Drawing.Point(85, 145)
        Me.lbl1_1yTargetEst.Name = "lbl1_1yTargetEst"
        Me.lbl1_1yTargetEst.Size = New System.Drawing.Size(206, 17)
        Me.lbl1_1yTargetEst.TabIndex = 56
        Me.lbl1_1yTargetEst.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl1_DaysRange
        '
        Me.lbl1_DaysRange.BackColor = System.Drawing.Color.Black
        Me.lbl1_DaysRange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl1_DaysRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1_DaysRange.ForeColor = System.Drawing.Color.Lime
        Me.lbl1_DaysRange.Location = New System.Drawing.Point(85, 172)
        Me.lbl1_DaysRange.Name = "lbl1_DaysRange"
        Me.lbl1_DaysRange.Size = New System.Drawing.Size(206, 17)
        Me.lbl1_DaysRange.TabIndex = 55
        Me.lbl1_DaysRange.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl1_Change
        '
        Me.lbl1_Change.BackColor = System.Drawing.Color.Black
        Me.lbl1_Change.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl1_Change.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1_Change.ForeColor = System.Drawing.Color.Lime
        Me.lbl1_Change.Location = New System.Drawing.Point(85, 60)
        Me.lbl1_Change.Name = "lbl1_Change"
        Me.lbl1_Change.Size = New System.Drawing.Size(206, 17)
        Me.lbl1_Change.TabIndex = 54
        Me.lbl1_Change.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl1_TradeTime
        '
        Me.lbl1_TradeTime.BackColor = System.Drawing.Color.Black
        Me.lbl1_TradeTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl1_TradeTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1_TradeTime.ForeColor = System.Drawing.Color.Lime
        Me.lbl1_TradeTime.Location = New System.Drawing.Point(85, 43)
        Me.lbl1_TradeTime.Name = "lbl1_TradeTime"
        Me.lbl1_TradeTime.Size = New System.Drawing.Size(206, 17)
        Me.lbl1_TradeTime.TabIndex = 53
        Me.lbl1_TradeTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl1_LastTrade
        '
        Me.lbl1_LastTrade.BackColor = System.Drawing.Color.Black
        Me.lbl1_LastTrade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl1_LastTrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1_LastTrade.ForeColor = System.Drawing.Color.Lime
        Me.lbl1_LastTrade.Location = New System.Drawing.Point(85, 26)
        Me.lbl1_LastTrade.Name = "lbl1_LastTrade"
        Me.lbl1_LastTrade.Size = New System.Drawing.Size(206, 17)
        Me.lbl1_LastTrade.TabIndex = 52
        Me.lbl1_LastTrade.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'img1
        '
        Me.img1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img1.Location = New System.Drawing.Point(2, 311)
        Me.img1.Name = "img1"
        Me.img1.Size = New System.Drawing.Size(288, 104)
        Me.img1.TabIndex = 51
        Me.img1.TabStop = False
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Location = New System.Drawing.Point(2, 145)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(77, 17)
        Me.Label20.TabIndex = 33
        Me.Label20.Text = "1y Target Est:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Location = New System.Drawing.Point(2, 240)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(77, 17)
        Me.Label16.TabIndex = 29
        Me.Label16.Text = "Market Cap:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Location = New System.Drawing.Point(2, 223)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(77, 17)
        Me.Label15.TabIndex = 28
        Me.Label15.Text = "Avg Vol (3m):"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Location = New System.Drawing.Point(2, 206)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(77, 17)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "Volume:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Location = New System.Drawing.Point(2, 189)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(77, 17)
        Me.Label13.TabIndex = 26
        Me.Label13.Text = "52wk Range:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Location = New System.Drawing.Point(2, 172)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(77, 17)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "Day's Range:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Location = New System.Drawing.Point(2, 128)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 17)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "Ask:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Location = New System.Drawing.Point(2, 111)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(77, 17)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "Bid:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(2, 94)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 17)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Open:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Location = New System.Drawing.Point(2, 77)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 17)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Prev Close:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(2, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 17)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Change:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(2, 43)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 17)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Trade Time:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(2, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 17)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Last Trade:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_Quote
        '
        Me.txt_Quote.AcceptsReturn = True
        Me.txt_Quote.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txt_Quote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Quote.ForeColor = System.Drawing.Color.Blue
        Me.txt_Quote.Location = New System.Drawing.Point(524, 37)
        Me.txt_Quote.Name = "txt_Quote"
        Me.txt_Quote.Size = New System.Drawing.Size(208, 20)
        Me.txt_Quote.TabIndex = 13
        '
        'Panel3
        '
        Me.Panel3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel3.BackColor = System.Drawing.Color.Gray
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.lbl3_EPS)
        Me.Panel3.Controls.Add(Me.lbl3_PE)
        Me.Panel3.Controls.Add(Me.lbl3_DivYield)
        Me.Panel3.Controls.Add(Me.Label57)
        Me.Panel3.Controls.Add(Me.Label58)
        Me.Panel3.Controls.Add(Me.lbl_Stock3)
        Me.Panel3.Controls.Add(Me.Label59)
        Me.Panel3.Controls.Add(Me.lbl3_AvgVol)
        Me.Panel3.Controls.Add(Me.lbl3_Volume)
        Me.Panel3.Controls.Add(Me.lbl3_MarketCap)
        Me.Panel3.Controls.Add(Me.lbl3_52wkRange)
        Me.Panel3.Controls.Add(Me.lbl3_PrevClose)
        Me.Panel3.Controls.Add(Me.lbl3_Open)
        Me.Panel3.Controls.Add(Me.lbl3_Bid)
        Me.Panel3.Controls.Add(Me.lbl3_Ask)
        Me.Panel3.Controls.Add(Me.lbl3_1yTargetEst)
        Me.Panel3.Controls.Add(Me.lbl3_DaysRange)
        Me.Panel3.Controls.Add(Me.lbl3_Change)
        Me.Panel3.Controls.Add(Me.lbl3_TradeTime)
        Me.Panel3.Controls.Add(Me.lbl3_LastTrade)
        Me.Panel3.Controls.Add(Me.img3)
        Me.Panel3.Controls.Add(Me.Label38)
        Me.Panel3.Controls.Add(Me.Label41)
        Me.Panel3.Controls.Add(Me.Label42)
        Me.Panel3.Controls.Add(Me.Label43)
        Me.Panel3.Controls.Add(Me.Label44)
        Me.Panel3.Controls.Add(Me.Label45)
        Me.Panel3.Controls.Add(Me.Label46)
        Me.Panel3.Controls.Add(Me.Label47)
        Me.Panel3.Controls.Add(Me.Label48)
        Me.Panel3.Controls.Add(Me.Label49)
        Me.Panel3.Controls.Add(Me.Label50)
        Me.Panel3.Controls.Add(Me.Label51)
        Me.Panel3.Controls.Add(Me.Label52)
        Me.Panel3.Location = New System.Drawing.Point(822, 79)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(295, 420)
        Me.Panel3.TabIndex = 13
        '
        'lbl3_EPS
        '
        Me.lbl3_EPS.BackColor = System.Drawing.Color.Black
        Me.lbl3_EPS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3_EPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3_EPS.ForeColor = System.Drawing.Color.Lime
        Me.lbl3_EPS.Location = New System.Drawing.Point(85, 274)
        Me.lbl3_EPS.Name = "lbl3_EPS"
        Me.lbl3_EPS.Size = New System.Drawing.Size(206, 17)
        Me.lbl3_EPS.TabIndex = 89
        Me.lbl3_EPS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl3_PE
        '
        Me.lbl3_PE.BackColor = System.Drawing.Color.Black
        Me.lbl3_PE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3_PE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3_PE.ForeColor = System.Drawing.Color.Lime
        Me.lbl3_PE.Location = New System.Drawing.Point(85, 257)
        Me.lbl3_PE.Name = "lbl3_PE"
        Me.lbl3_PE.Size = New System.Drawing.Size(206, 17)
        Me.lbl3_PE.TabIndex = 88
        Me.lbl3_PE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl3_DivYield
        '
        Me.lbl3_DivYield.BackColor = System.Drawing.Color.Black
        Me.lbl3_DivYield.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3_DivYield.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3_DivYield.ForeColor = System.Drawing.Color.Lime
        Me.lbl3_DivYield.Location = New System.Drawing.Point(85, 291)
        Me.lbl3_DivYield.Name = "lbl3_DivYield"
        Me.lbl3_DivYield.Size = New System.Drawing.Size(206, 17)
        Me.lbl3_DivYield.TabIndex = 87
        Me.lbl3_DivYield.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.SystemColors.Control
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.Location = New System.Drawing.Point(2, 291)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(77, 17)
        Me.Label57.TabIndex = 86
        Me.Label57.Text = "Div && Yield:"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.SystemColors.Control
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.Location = New System.Drawing.Point(2, 274)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(77, 17)
        Me.Label58.TabIndex = 85
        Me.Label58.Text = "EPS (ttm):"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Stock3
        '
        Me.lbl_Stock3.BackColor = System.Drawing.Color.Black
        Me.lbl_Stock3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Stock3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Stock3.ForeColor = System.Drawing.Color.Yellow
        Me.lbl_Stock3.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Stock3.Name = "lbl_Stock3"
        Me.lbl_Stock3.Size = New System.Drawing.Size(294, 17)
        Me.lbl_Stock3.TabIndex = 16
        Me.lbl_Stock3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.SystemColors.Control
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label59.Location = New System.Drawing.Point(2, 257)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(77, 17)
        Me.Label59.TabIndex = 84
        Me.Label59.Text = "P/E (ttm):"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl3_AvgVol
        '
        Me.lbl3_AvgVol.BackColor = System.Drawing.Color.Black
        Me.lbl3_AvgVol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3_AvgVol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3_AvgVol.ForeColor = System.Drawing.Color.Lime
        Me.lbl3_AvgVol.Location = New System.Drawing.Point(85, 223)
        Me.lbl3_AvgVol.Name = "lbl3_AvgVol"
        Me.lbl3_AvgVol.Size = New System.Drawing.Size(206, 17)
        Me.lbl3_AvgVol.TabIndex = 83
        Me.lbl3_AvgVol.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl3_Volume
        '
        Me.lbl3_Volume.BackColor = System.Drawing.Color.Black
        Me.lbl3_Volume.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3_Volume.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3_Volume.ForeColor = System.Drawing.Color.Lime
        Me.lbl3_Volume.Location = New System.Drawing.Point(85, 206)
        Me.lbl3_Volume.Name = "lbl3_Volume"
        Me.lbl3_Volume.Size = New System.Drawing.Size(206, 17)
        Me.lbl3_Volume.TabIndex = 82
        Me.lbl3_Volume.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl3_MarketCap
        '
        Me.lbl3_MarketCap.BackColor = System.Drawing.Color.Black
        Me.lbl3_MarketCap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3_MarketCap.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3_MarketCap.ForeColor = System.Drawing.Color.Lime
        Me.lbl3_MarketCap.Location = New System.Drawing.Point(85, 240)
        Me.lbl3_MarketCap.Name = "lbl3_MarketCap"
        Me.lbl3_MarketCap.Size = New System.Drawing.Size(206, 17)
        Me.lbl3_MarketCap.TabIndex = 78
        Me.lbl3_MarketCap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl3_52wkRange
        '
        Me.lbl3_52wkRange.BackColor = System.Drawing.Color.Black
        Me.lbl3_52wkRange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3_52wkRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3_52wkRange.ForeColor = System.Drawing.Color.Lime
        Me.lbl3_52wkRange.Location = New System.Drawing.Point(85, 189)
        Me.lbl3_52wkRange.Name = "lbl3_52wkRange"
        Me.lbl3_52wkRange.Size = New System.Drawing.Size(206, 17)
        Me.lbl3_52wkRange.TabIndex = 77
        Me.lbl3_52wkRange.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl3_PrevClose
        '
        Me.lbl3_PrevClose.BackColor = System.Drawing.Color.Black
        Me.lbl3_PrevClose.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3_PrevClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3_PrevClose.ForeColor = System.Drawing.Color.Lime
        Me.lbl3_PrevClose.Location = New System.Drawing.Point(85, 77)
        Me.lbl3_PrevClose.Name = "lbl3_PrevClose"
        Me.lbl3_PrevClose.Size = New System.Drawing.Size(206, 17)
        Me.lbl3_PrevClose.TabIndex = 76
        Me.lbl3_PrevClose.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl3_Open
        '
        Me.lbl3_Open.BackColor = System.Drawing.Color.Black
        Me.lbl3_Open.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3_Open.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3_Open.ForeColor = System.Drawing.Color.Lime
        Me.lbl3_Open.Location = New System.Drawing.Point(85, 94)
        Me.lbl3_Open.Name = "lbl3_Open"
        Me.lbl3_Open.Size = New System.Drawing.Size(206, 17)
        Me.lbl3_Open.TabIndex = 75
        Me.lbl3_Open.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl3_Bid
        '
        Me.lbl3_Bid.BackColor = System.Drawing.Color.Black
        Me.lbl3_Bid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3_Bid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3_Bid.ForeColor = System.Drawing.Color.Lime
        Me.lbl3_Bid.Location = New System.Drawing.Point(85, 111)
        Me.lbl3_Bid.Name = "lbl3_Bid"
        Me.lbl3_Bid.Size = New System.Drawing.Size(206, 17)
        Me.lbl3_Bid.TabIndex = 74
        Me.lbl3_Bid.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl3_Ask
        '
        Me.lbl3_Ask.BackColor = System.Drawing.Color.Black
        Me.lbl3_Ask.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3_Ask.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3_Ask.ForeColor = System.Drawing.Color.Lime
        Me.lbl3_Ask.Location = New System.Drawing.Point(85, 128)
        Me.lbl3_Ask.Name = "lbl3_Ask"
        Me.lbl3_Ask.Size = New System.Drawing.Size(206, 17)
        Me.lbl3_Ask.TabIndex = 73
        Me.lbl3_Ask.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl3_1yTargetEst
        '
        Me.lbl3_1yTargetEst.BackColor = System.Drawing.Color.Black
        Me.lbl3_1yTargetEst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3_1yTargetEst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3_1yTargetEst.ForeColor = System.Drawing.Color.Lime
        Me.lbl3_1yTargetEst.Location = New System.Drawing.Point(85, 145)
        Me.lbl3_1yTargetEst.Name = "lbl3_1yTargetEst"
        Me.lbl3_1yTargetEst.Size = New System.Drawing.Size(206, 17)
        Me.lbl3_1yTargetEst.TabIndex = 72
        Me.lbl3_1yTargetEst.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl3_DaysRange
        '
        Me.lbl3_DaysRange.BackColor = System.Drawing.Color.Black
        Me.lbl3_DaysRange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3_DaysRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3_DaysRange.ForeColor = System.Drawing.Color.Lime
        Me.lbl3_DaysRange.Location = New System.Drawing.Point(85, 172)
        Me.lbl3_DaysRange.Name = "lbl3_DaysRange"
        Me.lbl3_DaysRange.Size = New System.Drawing.Size(206, 17)
        Me.lbl3_DaysRange.TabIndex = 71
        Me.lbl3_DaysRange.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl3_Change
        '
        Me.lbl3_Change.BackColor = System.Drawing.Color.Black
        Me.lbl3_Change.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3_Change.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3_Change.ForeColor = System.Drawing.Color.Lime
        Me.lbl3_Change.Location = New System.Drawing.Point(85, 60)
        Me.lbl3_Change.Name = "lbl3_Change"
        Me.lbl3_Change.Size = New System.Drawing.Size(206, 17)
        Me.lbl3_Change.TabIndex = 70
        Me.lbl3_Change.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl3_TradeTime
        '
        Me.lbl3_TradeTime.BackColor = System.Drawing.Color.Black
    End Sub

End Class
