Partial Class FRM_MAIN
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_MAIN))
        Me.lbl3_TradeTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3_TradeTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3_TradeTime.ForeColor = System.Drawing.Color.Lime
        Me.lbl3_TradeTime.Location = New System.Drawing.Point(85, 43)
        Me.lbl3_TradeTime.Name = "lbl3_TradeTime"
        Me.lbl3_TradeTime.Size = New System.Drawing.Size(206, 17)
        Me.lbl3_TradeTime.TabIndex = 69
        Me.lbl3_TradeTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl3_LastTrade
        '
        Me.lbl3_LastTrade.BackColor = System.Drawing.Color.Black
        Me.lbl3_LastTrade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3_LastTrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3_LastTrade.ForeColor = System.Drawing.Color.Lime
        Me.lbl3_LastTrade.Location = New System.Drawing.Point(85, 26)
        Me.lbl3_LastTrade.Name = "lbl3_LastTrade"
        Me.lbl3_LastTrade.Size = New System.Drawing.Size(206, 17)
        Me.lbl3_LastTrade.TabIndex = 68
        Me.lbl3_LastTrade.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'img3
        '
        Me.img3.BackColor = System.Drawing.Color.Gray
        Me.img3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img3.Location = New System.Drawing.Point(2, 311)
        Me.img3.Name = "img3"
        Me.img3.Size = New System.Drawing.Size(289, 104)
        Me.img3.TabIndex = 52
        Me.img3.TabStop = False
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.SystemColors.Control
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label38.Location = New System.Drawing.Point(2, 145)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(77, 17)
        Me.Label38.TabIndex = 49
        Me.Label38.Text = "1y Target Est:"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.SystemColors.Control
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.Location = New System.Drawing.Point(2, 240)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(77, 17)
        Me.Label41.TabIndex = 46
        Me.Label41.Text = "Market Cap:"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.SystemColors.Control
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label42.Location = New System.Drawing.Point(2, 223)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(77, 17)
        Me.Label42.TabIndex = 45
        Me.Label42.Text = "Avg Vol (3m):"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.SystemColors.Control
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label43.Location = New System.Drawing.Point(2, 206)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(77, 17)
        Me.Label43.TabIndex = 44
        Me.Label43.Text = "Volume:"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.SystemColors.Control
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label44.Location = New System.Drawing.Point(2, 189)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(77, 17)
        Me.Label44.TabIndex = 43
        Me.Label44.Text = "52wk Range:"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.SystemColors.Control
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label45.Location = New System.Drawing.Point(2, 172)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(77, 17)
        Me.Label45.TabIndex = 42
        Me.Label45.Text = "Day's Range:"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.SystemColors.Control
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.Location = New System.Drawing.Point(2, 128)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(77, 17)
        Me.Label46.TabIndex = 41
        Me.Label46.Text = "Ask:"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.SystemColors.Control
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label47.Location = New System.Drawing.Point(2, 111)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(77, 17)
        Me.Label47.TabIndex = 40
        Me.Label47.Text = "Bid:"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.SystemColors.Control
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label48.Location = New System.Drawing.Point(2, 94)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(77, 17)
        Me.Label48.TabIndex = 39
        Me.Label48.Text = "Open:"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.SystemColors.Control
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label49.Location = New System.Drawing.Point(2, 77)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(77, 17)
        Me.Label49.TabIndex = 38
        Me.Label49.Text = "Prev Close:"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.SystemColors.Control
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label50.Location = New System.Drawing.Point(2, 60)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(77, 17)
        Me.Label50.TabIndex = 37
        Me.Label50.Text = "Change:"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.SystemColors.Control
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label51.Location = New System.Drawing.Point(2, 43)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(77, 17)
        Me.Label51.TabIndex = 36
        Me.Label51.Text = "Trade Time:"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.SystemColors.Control
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label52.Location = New System.Drawing.Point(2, 26)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(77, 17)
        Me.Label52.TabIndex = 35
        Me.Label52.Text = "Last Trade:"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel1.BackColor = System.Drawing.Color.Gray
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lbl_Stock2)
        Me.Panel1.Controls.Add(Me.lbl2_EPS)
        Me.Panel1.Controls.Add(Me.lbl2_PE)
        Me.Panel1.Controls.Add(Me.lbl2_DivYield)
        Me.Panel1.Controls.Add(Me.Label39)
        Me.Panel1.Controls.Add(Me.Label40)
        Me.Panel1.Controls.Add(Me.Label53)
        Me.Panel1.Controls.Add(Me.lbl2_AvgVol)
        Me.Panel1.Controls.Add(Me.lbl2_Volume)
        Me.Panel1.Controls.Add(Me.lbl2_MarketCap)
        Me.Panel1.Controls.Add(Me.lbl2_52wkRange)
        Me.Panel1.Controls.Add(Me.lbl2_PrevClose)
        Me.Panel1.Controls.Add(Me.lbl2_Open)
        Me.Panel1.Controls.Add(Me.lbl2_Bid)
        Me.Panel1.Controls.Add(Me.lbl2_Ask)
        Me.Panel1.Controls.Add(Me.lbl2_1yTargetEst)
        Me.Panel1.Controls.Add(Me.lbl2_DaysRange)
        Me.Panel1.Controls.Add(Me.lbl2_Change)
        Me.Panel1.Controls.Add(Me.lbl2_TradeTime)
        Me.Panel1.Controls.Add(Me.lbl2_LastTrade)
        Me.Panel1.Controls.Add(Me.img2)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.Label30)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.Label32)
        Me.Panel1.Controls.Add(Me.Label33)
        Me.Panel1.Controls.Add(Me.Label34)
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Controls.Add(Me.Label36)
        Me.Panel1.Location = New System.Drawing.Point(524, 79)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(295, 420)
        Me.Panel1.TabIndex = 13
        '
        'lbl_Stock2
        '
        Me.lbl_Stock2.BackColor = System.Drawing.Color.Black
        Me.lbl_Stock2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Stock2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Stock2.ForeColor = System.Drawing.Color.Yellow
        Me.lbl_Stock2.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Stock2.Name = "lbl_Stock2"
        Me.lbl_Stock2.Size = New System.Drawing.Size(294, 17)
        Me.lbl_Stock2.TabIndex = 17
        Me.lbl_Stock2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl2_EPS
        '
        Me.lbl2_EPS.BackColor = System.Drawing.Color.Black
        Me.lbl2_EPS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl2_EPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2_EPS.ForeColor = System.Drawing.Color.Lime
        Me.lbl2_EPS.Location = New System.Drawing.Point(85, 274)
        Me.lbl2_EPS.Name = "lbl2_EPS"
        Me.lbl2_EPS.Size = New System.Drawing.Size(206, 17)
        Me.lbl2_EPS.TabIndex = 89
        Me.lbl2_EPS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl2_PE
        '
        Me.lbl2_PE.BackColor = System.Drawing.Color.Black
        Me.lbl2_PE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl2_PE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2_PE.ForeColor = System.Drawing.Color.Lime
        Me.lbl2_PE.Location = New System.Drawing.Point(85, 257)
        Me.lbl2_PE.Name = "lbl2_PE"
        Me.lbl2_PE.Size = New System.Drawing.Size(206, 17)
        Me.lbl2_PE.TabIndex = 88
        Me.lbl2_PE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl2_DivYield
        '
        Me.lbl2_DivYield.BackColor = System.Drawing.Color.Black
        Me.lbl2_DivYield.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl2_DivYield.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2_DivYield.ForeColor = System.Drawing.Color.Lime
        Me.lbl2_DivYield.Location = New System.Drawing.Point(85, 291)
        Me.lbl2_DivYield.Name = "lbl2_DivYield"
        Me.lbl2_DivYield.Size = New System.Drawing.Size(206, 17)
        Me.lbl2_DivYield.TabIndex = 87
        Me.lbl2_DivYield.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.SystemColors.Control
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label39.Location = New System.Drawing.Point(2, 291)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(77, 17)
        Me.Label39.TabIndex = 86
        Me.Label39.Text = "Div && Yield:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.SystemColors.Control
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label40.Location = New System.Drawing.Point(2, 274)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(77, 17)
        Me.Label40.TabIndex = 85
        Me.Label40.Text = "EPS (ttm):"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.SystemColors.Control
        Me.Label53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label53.Location = New System.Drawing.Point(2, 257)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(77, 17)
        Me.Label53.TabIndex = 84
        Me.Label53.Text = "P/E (ttm):"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl2_AvgVol
        '
        Me.lbl2_AvgVol.BackColor = System.Drawing.Color.Black
        Me.lbl2_AvgVol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl2_AvgVol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2_AvgVol.ForeColor = System.Drawing.Color.Lime
        Me.lbl2_AvgVol.Location = New System.Drawing.Point(85, 223)
        Me.lbl2_AvgVol.Name = "lbl2_AvgVol"
        Me.lbl2_AvgVol.Size = New System.Drawing.Size(206, 17)
        Me.lbl2_AvgVol.TabIndex = 83
        Me.lbl2_AvgVol.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl2_Volume
        '
        Me.lbl2_Volume.BackColor = System.Drawing.Color.Black
        Me.lbl2_Volume.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl2_Volume.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2_Volume.ForeColor = System.Drawing.Color.Lime
        Me.lbl2_Volume.Location = New System.Drawing.Point(85, 206)
        Me.lbl2_Volume.Name = "lbl2_Volume"
        Me.lbl2_Volume.Size = New System.Drawing.Size(206, 17)
        Me.lbl2_Volume.TabIndex = 82
        Me.lbl2_Volume.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl2_MarketCap
        '
        Me.lbl2_MarketCap.BackColor = System.Drawing.Color.Black
        Me.lbl2_MarketCap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl2_MarketCap.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2_MarketCap.ForeColor = System.Drawing.Color.Lime
        Me.lbl2_MarketCap.Location = New System.Drawing.Point(85, 240)
        Me.lbl2_MarketCap.Name = "lbl2_MarketCap"
        Me.lbl2_MarketCap.Size = New System.Drawing.Size(206, 17)
        Me.lbl2_MarketCap.TabIndex = 78
        Me.lbl2_MarketCap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl2_52wkRange
        '
        Me.lbl2_52wkRange.BackColor = System.Drawing.Color.Black
        Me.lbl2_52wkRange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl2_52wkRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2_52wkRange.ForeColor = System.Drawing.Color.Lime
        Me.lbl2_52wkRange.Location = New System.Drawing.Point(85, 189)
        Me.lbl2_52wkRange.Name = "lbl2_52wkRange"
        Me.lbl2_52wkRange.Size = New System.Drawing.Size(206, 17)
        Me.lbl2_52wkRange.TabIndex = 77
        Me.lbl2_52wkRange.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl2_PrevClose
        '
        Me.lbl2_PrevClose.BackColor = System.Drawing.Color.Black
        Me.lbl2_PrevClose.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl2_PrevClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2_PrevClose.ForeColor = System.Drawing.Color.Lime
        Me.lbl2_PrevClose.Location = New System.Drawing.Point(85, 77)
        Me.lbl2_PrevClose.Name = "lbl2_PrevClose"
        Me.lbl2_PrevClose.Size = New System.Drawing.Size(206, 17)
        Me.lbl2_PrevClose.TabIndex = 76
        Me.lbl2_PrevClose.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl2_Open
        '
        Me.lbl2_Open.BackColor = System.Drawing.Color.Black
        Me.lbl2_Open.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl2_Open.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2_Open.ForeColor = System.Drawing.Color.Lime
        Me.lbl2_Open.Location = New System.Drawing.Point(85, 94)
        Me.lbl2_Open.Name = "lbl2_Open"
        Me.lbl2_Open.Size = New System.Drawing.Size(206, 17)
        Me.lbl2_Open.TabIndex = 75
        Me.lbl2_Open.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl2_Bid
        '
        Me.lbl2_Bid.BackColor = System.Drawing.Color.Black
        Me.lbl2_Bid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl2_Bid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2_Bid.ForeColor = System.Drawing.Color.Lime
        Me.lbl2_Bid.Location = New System.Drawing.Point(85, 111)
        Me.lbl2_Bid.Name = "lbl2_Bid"
        Me.lbl2_Bid.Size = New System.Drawing.Size(206, 17)
        Me.lbl2_Bid.TabIndex = 74
        Me.lbl2_Bid.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl2_Ask
        '
        Me.lbl2_Ask.BackColor = System.Drawing.Color.Black
        Me.lbl2_Ask.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl2_Ask.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2_Ask.ForeColor = System.Drawing.Color.Lime
        Me.lbl2_Ask.Location = New System.Drawing.Point(85, 128)
        Me.lbl2_Ask.Name = "lbl2_Ask"
        Me.lbl2_Ask.Size = New System.Drawing.Size(206, 17)
        Me.lbl2_Ask.TabIndex = 73
        Me.lbl2_Ask.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl2_1yTargetEst
        '
        Me.lbl2_1yTargetEst.BackColor = System.Drawing.Color.Black
        Me.lbl2_1yTargetEst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl2_1yTargetEst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2_1yTargetEst.ForeColor = System.Drawing.Color.Lime
        Me.lbl2_1yTargetEst.Location = New System.Drawing.Point(85, 145)
        Me.lbl2_1yTargetEst.Name = "lbl2_1yTargetEst"
        Me.lbl2_1yTargetEst.Size = New System.Drawing.Size(206, 17)
        Me.lbl2_1yTargetEst.TabIndex = 72
        Me.lbl2_1yTargetEst.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl2_DaysRange
        '
        Me.lbl2_DaysRange.BackColor = System.Drawing.Color.Black
        Me.lbl2_DaysRange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl2_DaysRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2_DaysRange.ForeColor = System.Drawing.Color.Lime
        Me.lbl2_DaysRange.Location = New System.Drawing.Point(85, 172)
        Me.lbl2_DaysRange.Name = "lbl2_DaysRange"
        Me.lbl2_DaysRange.Size = New System.Drawing.Size(206, 17)
        Me.lbl2_DaysRange.TabIndex = 71
        Me.lbl2_DaysRange.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl2_Change
        '
        Me.lbl2_Change.BackColor = System.Drawing.Color.Black
        Me.lbl2_Change.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl2_Change.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2_Change.ForeColor = System.Drawing.Color.Lime
        Me.lbl2_Change.Location = New System.Drawing.Point(85, 60)
        Me.lbl2_Change.Name = "lbl2_Change"
        Me.lbl2_Change.Size = New System.Drawing.Size(206, 17)
        Me.lbl2_Change.TabIndex = 70
        Me.lbl2_Change.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl2_TradeTime
        '
        Me.lbl2_TradeTime.BackColor = System.Drawing.Color.Black
        Me.lbl2_TradeTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl2_TradeTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2_TradeTime.ForeColor = System.Drawing.Color.Lime
        Me.lbl2_TradeTime.Location = New System.Drawing.Point(85, 43)
        Me.lbl2_TradeTime.Name = "lbl2_TradeTime"
        Me.lbl2_TradeTime.Size = New System.Drawing.Size(206, 17)
        Me.lbl2_TradeTime.TabIndex = 69
        Me.lbl2_TradeTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl2_LastTrade
        '
        Me.lbl2_LastTrade.BackColor = System.Drawing.Color.Black
        Me.lbl2_LastTrade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl2_LastTrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2_LastTrade.ForeColor = System.Drawing.Color.Lime
        Me.lbl2_LastTrade.Location = New System.Drawing.Point(85, 26)
        Me.lbl2_LastTrade.Name = "lbl2_LastTrade"
        Me.lbl2_LastTrade.Size = New System.Drawing.Size(206, 17)
        Me.lbl2_LastTrade.TabIndex = 68
        Me.lbl2_LastTrade.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'img2
        '
        Me.img2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img2.Location = New System.Drawing.Point(2, 311)
        Me.img2.Name = "img2"
        Me.img2.Size = New System.Drawing.Size(289, 104)
        Me.img2.TabIndex = 52
        Me.img2.TabStop = False
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Location = New System.Drawing.Point(2, 145)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(77, 17)
        Me.Label22.TabIndex = 49
        Me.Label22.Text = "1y Target Est:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Location = New System.Drawing.Point(2, 240)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(77, 17)
        Me.Label25.TabIndex = 46
        Me.Label25.Text = "Market Cap:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Location = New System.Drawing.Point(2, 223)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(77, 17)
        Me.Label26.TabIndex = 45
        Me.Label26.Text = "Avg Vol (3m):"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Location = New System.Drawing.Point(2, 206)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(77, 17)
        Me.Label27.TabIndex = 44
        Me.Label27.Text = "Volume:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.Location = New System.Drawing.Point(2, 189)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(77, 17)
        Me.Label28.TabIndex = 43
        Me.Label28.Text = "52wk Range:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.Location = New System.Drawing.Point(2, 172)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(77, 17)
        Me.Label29.TabIndex = 42
        Me.Label29.Text = "Day's Range:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.Location = New System.Drawing.Point(2, 128)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(77, 17)
        Me.Label30.TabIndex = 41
        Me.Label30.Text = "Ask:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.SystemColors.Control
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.Location = New System.Drawing.Point(2, 111)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(77, 17)
        Me.Label31.TabIndex = 40
        Me.Label31.Text = "Bid:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.SystemColors.Control
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Location = New System.Drawing.Point(2, 94)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(77, 17)
        Me.Label32.TabIndex = 39
        Me.Label32.Text = "Open:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.SystemColors.Control
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label33.Location = New System.Drawing.Point(2, 77)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(77, 17)
        Me.Label33.TabIndex = 38
        Me.Label33.Text = "Prev Close:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.SystemColors.Control
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label34.Location = New System.Drawing.Point(2, 60)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(77, 17)
        Me.Label34.TabIndex = 37
        Me.Label34.Text = "Change:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.SystemColors.Control
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.Location = New System.Drawing.Point(2, 43)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(77, 17)
        Me.Label35.TabIndex = 36
        Me.Label35.Text = "Trade Time:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.SystemColors.Control
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.Location = New System.Drawing.Point(2, 26)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(77, 17)
        Me.Label36.TabIndex = 35
        Me.Label36.Text = "Last Trade:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tab_Tools
        '
        Me.tab_Tools.BackColor = System.Drawing.Color.Black
        Me.tab_Tools.BackgroundImage = CType(resources.GetObject("tab_Tools.BackgroundImage"), System.Drawing.Image)
        Me.tab_Tools.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tab_Tools.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tab_Tools.Controls.Add(Me.pb_Tool_UpdateJob)
        Me.tab_Tools.Controls.Add(Me.pb_Tool_AddJob)
        Me.tab_Tools.Controls.Add(Me.Label1)
        Me.tab_Tools.Controls.Add(Me.Label3)
        Me.tab_Tools.Controls.Add(Me.Label4)
        Me.tab_Tools.Controls.Add(Me.GroupBox7)
        Me.tab_Tools.Controls.Add(Me.GroupBox6)
        Me.tab_Tools.Controls.Add(Me.DGV_Advance)
        Me.tab_Tools.Location = New System.Drawing.Point(4, 22)
        Me.tab_Tools.Name = "tab_Tools"
        Me.tab_Tools.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_Tools.Size = New System.Drawing.Size(1354, 552)
        Me.tab_Tools.TabIndex = 5
        Me.tab_Tools.Text = "Tools"
        '
        'pb_Tool_UpdateJob
        '
        Me.pb_Tool_UpdateJob.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb_Tool_UpdateJob.ColorBackGround = System.Drawing.Color.Black
        Me.pb_Tool_UpdateJob.ColorBarBorder = System.Drawing.Color.Lime
        Me.pb_Tool_UpdateJob.ColorBarCenter = System.Drawing.Color.Lime
        Me.pb_Tool_UpdateJob.ColorText = System.Drawing.Color.Red
        Me.pb_Tool_UpdateJob.GradientStyle = Framework.Controls.GradientMode.Vertical
        Me.pb_Tool_UpdateJob.Location = New System.Drawing.Point(821, 530)
        Me.pb_Tool_UpdateJob.Name = "pb_Tool_UpdateJob"
        Me.pb_Tool_UpdateJob.Position = 0
        Me.pb_Tool_UpdateJob.PositionMax = 100
        Me.pb_Tool_UpdateJob.PositionMin = 0
        Me.pb_Tool_UpdateJob.Size = New System.Drawing.Size(536, 21)
        Me.pb_Tool_UpdateJob.SteepDistance = CType(0, Byte)
        Me.pb_Tool_UpdateJob.SteepWidth = CType(1, Byte)
        Me.pb_Tool_UpdateJob.TabIndex = 110
        Me.pb_Tool_UpdateJob.TextShadowAlpha = CType(0, Byte)
        '
        'pb_Tool_AddJob
        '
        Me.pb_Tool_AddJob.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pb_Tool_AddJob.ColorBackGround = System.Drawing.Color.Black
        Me.pb_Tool_AddJob.ColorBarBorder = System.Drawing.Color.Lime
        Me.pb_Tool_AddJob.ColorBarCenter = System.Drawing.Color.Lime
        Me.pb_Tool_AddJob.ColorText = System.Drawing.Color.Red
        Me.pb_Tool_AddJob.GradientStyle = Framework.Controls.GradientMode.Vertical
        Me.pb_Tool_AddJob.Location = New System.Drawing.Point(65, 530)
        Me.pb_Tool_AddJob.Name = "pb_Tool_AddJob"
        Me.pb_Tool_AddJob.Position = 0
        Me.pb_Tool_AddJob.PositionMax = 100
        Me.pb_Tool_AddJob.PositionMin = 0
        Me.pb_Tool_AddJob.Size = New System.Drawing.Size(576, 21)
        Me.pb_Tool_AddJob.SteepDistance = CType(0, Byte)
        Me.pb_Tool_AddJob.SteepWidth = CType(1, Byte)
        Me.pb_Tool_AddJob.TabIndex = 109
        Me.pb_Tool_AddJob.TextShadowAlpha = CType(0, Byte)
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(642, 531)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 21)
        Me.Label1.TabIndex = 105
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.Black
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.ForeColor = System.Drawing.Color.Yellow
        Me.Label3.Location = New System.Drawing.Point(754, 530)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 21)
        Me.Label3.TabIndex = 102
        Me.Label3.Text = "Update Job:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.Black
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.ForeColor = System.Drawing.Color.Yellow
        Me.Label4.Location = New System.Drawing.Point(-2, 530)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 21)
        Me.Label4.TabIndex = 99
        Me.Label4.Text = "Add Job:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox7.Controls.Add(Me.btn_DeleteAdvanceTableData)
        Me.GroupBox7.Controls.Add(Me.btn_DeleteBasicTableData)
        Me.GroupBox7.Controls.Add(Me.btn_DeleteSplitData)
        Me.GroupBox7.Controls.Add(Me.GlassButton8)
        Me.GroupBox7.Controls.Add(Me.GlassButton7)
        Me.GroupBox7.Controls.Add(Me.GlassButton6)
        Me.GroupBox7.Controls.Add(Me.GlassButton5)
        Me.GroupBox7.Controls.Add(Me.GlassButton4)
        Me.GroupBox7.Controls.Add(Me.btn_BackupDatabase)
        Me.GroupBox7.Controls.Add(Me.btn_RestoreDatabase)
        Me.GroupBox7.Controls.Add(Me.GlassButton3)
        Me.GroupBox7.Controls.Add(Me.GlassButton2)
        Me.GroupBox7.Controls.Add(Me.GlassButton1)
        Me.GroupBox7.Controls.Add(Me.btn_ShowAdvanceTableData)
        Me.GroupBox7.Controls.Add(Me.btn_ShowBasicTableData)
        Me.GroupBox7.Controls.Add(Me.btn_AdvancedTools_ShowDBTables)
        Me.GroupBox7.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox7.Location = New System.Drawing.Point(-1, 0)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(685, 117)
        Me.GroupBox7.TabIndex = 28
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Basic Tools"
        '
        'btn_DeleteAdvanceTableData
        '
        Me.btn_DeleteAdvanceTableData.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_DeleteAdvanceTableData.BackgroundImage = CType(resources.GetObject("btn_DeleteAdvanceTableData.BackgroundImage"), System.Drawing.Image)
        Me.btn_DeleteAdvanceTableData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_DeleteAdvanceTableData.GlowColor = System.Drawing.Color.Lime
        Me.btn_DeleteAdvanceTableData.Location = New System.Drawing.Point(348, 18)
        Me.btn_DeleteAdvanceTableData.Name = "btn_DeleteAdvanceTableData"
        Me.btn_DeleteAdvanceTableData.Size = New System.Drawing.Size(154, 20)
        Me.btn_DeleteAdvanceTableData.TabIndex = 108
        Me.btn_DeleteAdvanceTableData.Text = "Delete Advance Table Data"
        '
        'btn_DeleteBasicTableData
        '
        Me.btn_DeleteBasicTableData.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_DeleteBasicTableData.BackgroundImage = CType(resources.GetObject("btn_DeleteBasicTableData.BackgroundImage"), System.Drawing.Image)
        Me.btn_DeleteBasicTableData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_DeleteBasicTableData.GlowColor = System.Drawing.Color.Lime
        Me.btn_DeleteBasicTableData.Location = New System.Drawing.Point(348, 40)
        Me.btn_DeleteBasicTableData.Name = "btn_DeleteBasicTableData"
        Me.btn_DeleteBasicTableData.Size = New System.Drawing.Size(154, 20)
        Me.btn_DeleteBasicTableData.TabIndex = 107
        Me.btn_DeleteBasicTableData.Text = "Delete Basic Table Data"
        '
        'btn_DeleteSplitData
        '
        Me.btn_DeleteSplitData.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_DeleteSplitData.BackgroundImage = CType(resources.GetObject("btn_DeleteSplitData.BackgroundImage"), System.Drawing.Image)
        Me.btn_DeleteSplitData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_DeleteSplitData.GlowColor = System.Drawing.Color.Lime
        Me.btn_DeleteSplitData.Location = New System.Drawing.Point(348, 62)
        Me.btn_DeleteSplitData.Name = "btn_DeleteSplitData"
        Me.btn_DeleteSplitData.Size = New System.Drawing.Size(154, 20)
        Me.btn_DeleteSplitData.TabIndex = 106
        Me.btn_DeleteSplitData.Text = "Delete Split Table Data"
        '
        'GlassButton8
        '
        Me.GlassButton8.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.GlassButton8.BackgroundImage = CType(resources.GetObject("GlassButton8.BackgroundImage"), System.Drawing.Image)
        Me.GlassButton8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.GlassButton8.GlowColor = System.Drawing.Color.Lime
        Me.GlassButton8.Location = New System.Drawing.Point(508, 18)
        Me.GlassButton8.Name = "GlassButton8"
        Me.GlassButton8.Size = New System.Drawing.Size(154, 20)
        Me.GlassButton8.TabIndex = 105
        Me.GlassButton8.Text = "Blank Button"
        Me.GlassButton8.Visible = False
        '
        'GlassButton7
        '
        Me.GlassButton7.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.GlassButton7.BackgroundImage = CType(resources.GetObject("GlassButton7.BackgroundImage"), System.Drawing.Image)
        Me.GlassButton7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.GlassButton7.GlowColor = System.Drawing.Color.Lime
        Me.GlassButton7.Location = New System.Drawing.Point(508, 40)
        Me.GlassButton7.Name = "GlassButton7"
        Me.GlassButton7.Size = New System.Drawing.Size(154, 20)
        Me.GlassButton7.TabIndex = 104
        Me.GlassButton7.Text = "Blank Button"
        Me.GlassButton7.Visible = False
        '
        'GlassButton6
        '
        Me.GlassButton6.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.GlassButton6.BackgroundImage = CType(resources.GetObject("GlassButton6.BackgroundImage"), System.Drawing.Image)
        Me.GlassButton6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.GlassButton6.GlowColor = System.Drawing.Color.Lime
        Me.GlassButton6.Location = New System.Drawing.Point(508, 62)
        Me.GlassButton6.Name = "GlassButton6"
        Me.GlassButton6.Size = New System.Drawing.Size(154, 20)
        Me.GlassButton6.TabIndex = 103
        Me.GlassButton6.Text = "Blank Button"
        Me.GlassButton6.Visible = False
        '
        'GlassButton5
        '
        Me.GlassButton5.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.GlassButton5.BackgroundImage = CType(resources.GetObject("GlassButton5.BackgroundImage"), System.Drawing.Image)
        Me.GlassButton5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GlassButton5.GlowColor = System.Drawing.Color.Lime
        Me.GlassButton5.Location = New System.Drawing.Point(508, 84)
        Me.GlassButton5.Name = "GlassButton5"
        Me.GlassButton5.Size = New System.Drawing.Size(154, 20)
        Me.GlassButton5.TabIndex = 102
        Me.GlassButton5.Text = "Blank Button"
        Me.GlassButton5.Visible = False
        '
        'GlassButton4
        '
        Me.GlassButton4.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.GlassButton4.BackgroundImage = CType(resources.GetObject("GlassButton4.BackgroundImage"), System.Drawing.Image)
        Me.GlassButton4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.GlassButton4.GlowColor = System.Drawing.Color.Lime
        Me.GlassButton4.Location = New System.Drawing.Point(348, 84)
        Me.GlassButton4.Name = "GlassButton4"
        Me.GlassButton4.Size = New System.Drawing.Size(154, 20)
        Me.GlassButton4.TabIndex = 101
        Me.GlassButton4.Text = "Blank Button"
        Me.GlassButton4.Visible = False
        '
        'btn_BackupDatabase
        '
        Me.btn_BackupDatabase.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_BackupDatabase.BackgroundImage = CType(resources.GetObject("btn_BackupDatabase.BackgroundImage"), System.Drawing.Image)
        Me.btn_BackupDatabase.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_BackupDatabase.GlowColor = System.Drawing.Color.Lime
        Me.btn_BackupDatabase.Location = New System.Drawing.Point(188, 18)
        Me.btn_BackupDatabase.Name = "btn_BackupDatabase"
        Me.btn_BackupDatabase.Size = New System.Drawing.Size(154, 20)
        Me.btn_BackupDatabase.TabIndex = 100
        Me.btn_BackupDatabase.Text = "Backup Database"
        '
        'btn_RestoreDatabase
        '
        Me.btn_RestoreDatabase.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_RestoreDatabase.BackgroundImage = CType(resources.GetObject("btn_RestoreDatabase.BackgroundImage"), System.Drawing.Image)
        Me.btn_RestoreDatabase.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_RestoreDatabase.GlowColor = System.Drawing.Color.Lime
        Me.btn_RestoreDatabase.Location = New System.Drawing.Point(188, 40)
        Me.btn_RestoreDatabase.Name = "btn_RestoreDatabase"
        Me.btn_RestoreDatabase.Size = New System.Drawing.Size(154, 20)
        Me.btn_RestoreDatabase.TabIndex = 99
        Me.btn_RestoreDatabase.Text = "Restore Database"
        '
        'GlassButton3
        '
        Me.GlassButton3.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.GlassButton3.BackgroundImage = CType(resources.GetObject("GlassButton3.BackgroundImage"), System.Drawing.Image)
        Me.GlassButton3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.GlassButton3.GlowColor = System.Drawing.Color.Lime
        Me.GlassButton3.Location = New System.Drawing.Point(188, 84)
        Me.GlassButton3.Name = "GlassButton3"
        Me.GlassButton3.Size = New System.Drawing.Size(154, 20)
        Me.GlassButton3.TabIndex = 98
        Me.GlassButton3.Text = "Blank Button"
        Me.GlassButton3.Visible = False
        '
        'GlassButton2
        '
        Me.GlassButton2.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.GlassButton2.BackgroundImage = CType(resources.GetObject("GlassButton2.BackgroundImage"), System.Drawing.Image)
        Me.GlassButton2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.GlassButton2.GlowColor = System.Drawing.Color.Lime
        Me.GlassButton2.Location = New System.Drawing.Point(188, 62)
        Me.GlassButton2.Name = "GlassButton2"
        Me.GlassButton2.Size = New System.Drawing.Size(154, 20)
        Me.GlassButton2.TabIndex = 97
        Me.GlassButton2.Text = "Blank Button"
        Me.GlassButton2.Visible = False
        '
        'GlassButton1
        '
        Me.GlassButton1.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.GlassButton1.BackgroundImage = CType(resources.GetObject("GlassButton1.BackgroundImage"), System.Drawing.Image)
        Me.GlassButton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.GlassButton1.GlowColor = System.Drawing.Color.Lime
        Me.GlassButton1.Location = New System.Drawing.Point(28, 84)
        Me.GlassButton1.Name = "GlassButton1"
        Me.GlassButton1.Size = New System.Drawing.Size(154, 20)
        Me.GlassButton1.TabIndex = 96
        Me.GlassButton1.Text = "Blank Button"
        Me.GlassButton1.Visible = False
        '
        'btn_ShowAdvanceTableData
        '
        Me.btn_ShowAdvanceTableData.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_ShowAdvanceTableData.BackgroundImage = CType(resources.GetObject("btn_ShowAdvanceTableData.BackgroundImage"), System.Drawing.Image)
        Me.btn_ShowAdvanceTableData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_ShowAdvanceTableData.GlowColor = System.Drawing.Color.Lime
        Me.btn_ShowAdvanceTableData.Location = New System.Drawing.Point(28, 62)
        Me.btn_ShowAdvanceTableData.Name = "btn_ShowAdvanceTableData"
        Me.btn_ShowAdvanceTableData.Size = New System.Drawing.Size(154, 20)
        Me.btn_ShowAdvanceTableData.TabIndex = 95
        Me.btn_ShowAdvanceTableData.Text = "Show Advance Table Data"
        '
        'btn_ShowBasicTableData
        '
        Me.btn_ShowBasicTableData.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_ShowBasicTableData.BackgroundImage = CType(resources.GetObject("btn_ShowBasicTableData.BackgroundImage"), System.Drawing.Image)
        Me.btn_ShowBasicTableData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_ShowBasicTableData.GlowColor = System.Drawing.Color.Lime
        Me.btn_ShowBasicTableData.Location = New System.Drawing.Point(28, 40)
        Me.btn_ShowBasicTableData.Name = "btn_ShowBasicTableData"

    End Sub
End Class
