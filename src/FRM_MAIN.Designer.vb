Partial Class FRM_MAIN
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_MAIN))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()

        Me.FileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigureToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServerTasksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServerModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutStocksLanriDorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Configure_ServerMode = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tab_ManageSplitData = New System.Windows.Forms.TabPage()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.btn_RefreshSplitTable = New EnhancedGlassButton.GlassButton()
        Me.btn_GetSplitData = New EnhancedGlassButton.GlassButton()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.cb_Month = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cb_Year = New System.Windows.Forms.ComboBox()
        Me.dgSplit = New System.Windows.Forms.DataGridView()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tab_Home = New System.Windows.Forms.TabPage()
        Me.DGV_Background = New System.Windows.Forms.DataGridView()
        Me.tab_LoadData = New System.Windows.Forms.TabPage()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.pb_LoadData_UpdateAT = New Framework.Controls.XpProgressBar()
        Me.pb_LoadData_UpdateBT = New Framework.Controls.XpProgressBar()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.lbl_UpateBTSource = New System.Windows.Forms.Label()
        Me.lbl_UpateATSource = New System.Windows.Forms.Label()
        Me.lbl_ATAutoUpdateSymbolsMessage = New System.Windows.Forms.Label()
        Me.lbl_BTAutoUpdateSymbolsMessage = New System.Windows.Forms.Label()
        Me.btn_UpdateBasicDBTable = New EnhancedGlassButton.GlassButton()
        Me.btn_UpdateAdvanceDBTable = New EnhancedGlassButton.GlassButton()
        Me.gb_BasicDataTable = New System.Windows.Forms.GroupBox()
        Me.pb_LoadData_BTAddSymbolsData = New Framework.Controls.XpProgressBar()
        Me.pb_LoadData_BTAddSymbols = New Framework.Controls.XpProgressBar()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.btn_BTAddSymbols = New EnhancedGlassButton.GlassButton()
        Me.btn_BTAddSymbolsData = New EnhancedGlassButton.GlassButton()
        Me.lbl_BTAddSymbolsDataMessage = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.lbl_BTAddSymbolsMessage = New System.Windows.Forms.Label()
        Me.lbl_BTAddSymbolsSource = New System.Windows.Forms.Label()
        Me.lbl_BTAddSymbolsDataSource = New System.Windows.Forms.Label()
        Me.gb_MainDataTable = New System.Windows.Forms.GroupBox()
        Me.pb_LoadData_ATAddSymbols = New Framework.Controls.XpProgressBar()
        Me.pb_LoadData_ATAddSymbolsData = New Framework.Controls.XpProgressBar()
        Me.btn_ATAddSymbols = New EnhancedGlassButton.GlassButton()
        Me.btn_ATAddSymbolsData = New EnhancedGlassButton.GlassButton()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.lbl_ATAddSymbolsDataMessage = New System.Windows.Forms.Label()
        Me.lbl_ATAddSymbolsMessage = New System.Windows.Forms.Label()
        Me.lbl_ATAddSymbolsSource = New System.Windows.Forms.Label()
        Me.lbl_ATAddSymbolsDataSource = New System.Windows.Forms.Label()
        Me.tab_ManageMainData = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pb_Main_UpdateJob = New Framework.Controls.XpProgressBar()
        Me.pb_Main_AddJob = New Framework.Controls.XpProgressBar()
        Me.DGV_SingleView = New System.Windows.Forms.DataGridView()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btn_BTAdvClearCriteria = New EnhancedGlassButton.GlassButton()
        Me.btn_SaveAdvanceSearch = New EnhancedGlassButton.GlassButton()
        Me.btn_OpenAdvanceSearch = New EnhancedGlassButton.GlassButton()
        Me.btn_AdvanceSearch = New EnhancedGlassButton.GlassButton()
        Me.lbl_BTAdvQuery = New System.Windows.Forms.Label()
        Me.rtxt_Search = New System.Windows.Forms.RichTextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btn_ClearBasicDataCriteriaFields = New EnhancedGlassButton.GlassButton()
        Me.btn_ShowAllBTData = New EnhancedGlassButton.GlassButton()
        Me.btn_BasicSearch = New EnhancedGlassButton.GlassButton()
        Me.cb_TableName = New System.Windows.Forms.ComboBox()
        Me.lbl_TableName = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.lbl_BTSQLCommandResult = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.qt_attribute1 = New System.Windows.Forms.ComboBox()
        Me.qt_attribute2 = New System.Windows.Forms.ComboBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.qt_attribute3 = New System.Windows.Forms.ComboBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.qt_operator1 = New System.Windows.Forms.ComboBox()
        Me.qt_logic2 = New System.Windows.Forms.ComboBox()
        Me.qt_value1 = New System.Windows.Forms.TextBox()
        Me.qt_value3 = New System.Windows.Forms.TextBox()
        Me.qt_logic1 = New System.Windows.Forms.ComboBox()
        Me.qt_value2 = New System.Windows.Forms.TextBox()
        Me.qt_operator2 = New System.Windows.Forms.ComboBox()
        Me.qt_operator3 = New System.Windows.Forms.ComboBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.DGV_Main = New System.Windows.Forms.DataGridView()
        Me.tab_GetQuote = New System.Windows.Forms.TabPage()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.btn_GetQuote = New EnhancedGlassButton.GlassButton()
        Me.lbl_QuoteMessage = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lbl1_EPS = New System.Windows.Forms.Label()
        Me.lbl1_PE = New System.Windows.Forms.Label()
        Me.lbl1_DivYield = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.lbl1_AvgVol = New System.Windows.Forms.Label()
        Me.lbl_Stock1 = New System.Windows.Forms.Label()
        Me.lbl1_Volume = New System.Windows.Forms.Label()
        Me.lbl1_MarketCap = New System.Windows.Forms.Label()
        Me.lbl1_52wkRange = New System.Windows.Forms.Label()
        Me.lbl1_PrevClose = New System.Windows.Forms.Label()
        Me.lbl1_Open = New System.Windows.Forms.Label()
        Me.lbl1_Bid = New System.Windows.Forms.Label()
        Me.lbl1_Ask = New System.Windows.Forms.Label()
        Me.lbl1_1yTargetEst = New System.Windows.Forms.Label()
        Me.lbl1_DaysRange = New System.Windows.Forms.Label()
        Me.lbl1_Change = New System.Windows.Forms.Label()
        Me.lbl1_TradeTime = New System.Windows.Forms.Label()
        Me.lbl1_LastTrade = New System.Windows.Forms.Label()
        Me.img1 = New System.Windows.Forms.PictureBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_Quote = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lbl3_EPS = New System.Windows.Forms.Label()
        Me.lbl3_PE = New System.Windows.Forms.Label()
        Me.lbl3_DivYield = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.lbl_Stock3 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.lbl3_AvgVol = New System.Windows.Forms.Label()
        Me.lbl3_Volume = New System.Windows.Forms.Label()
        Me.lbl3_MarketCap = New System.Windows.Forms.Label()
        Me.lbl3_52wkRange = New System.Windows.Forms.Label()
        Me.lbl3_PrevClose = New System.Windows.Forms.Label()
        Me.lbl3_Open = New System.Windows.Forms.Label()
        Me.lbl3_Bid = New System.Windows.Forms.Label()
        Me.lbl3_Ask = New System.Windows.Forms.Label()
        Me.lbl3_1yTargetEst = New System.Windows.Forms.Label()
        Me.lbl3_DaysRange = New System.Windows.Forms.Label()
        Me.lbl3_Change = New System.Windows.Forms.Label()
        Me.lbl3_TradeTime = New System.Windows.Forms.Label()
        Me.lbl3_LastTrade = New System.Windows.Forms.Label()
        Me.img3 = New System.Windows.Forms.PictureBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl_Stock2 = New System.Windows.Forms.Label()
        Me.lbl2_EPS = New System.Windows.Forms.Label()
        Me.lbl2_PE = New System.Windows.Forms.Label()
        Me.lbl2_DivYield = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.lbl2_AvgVol = New System.Windows.Forms.Label()
        Me.lbl2_Volume = New System.Windows.Forms.Label()
        Me.lbl2_MarketCap = New System.Windows.Forms.Label()
        Me.lbl2_52wkRange = New System.Windows.Forms.Label()
        Me.lbl2_PrevClose = New System.Windows.Forms.Label()
        Me.lbl2_Open = New System.Windows.Forms.Label()
        Me.lbl2_Bid = New System.Windows.Forms.Label()
        Me.lbl2_Ask = New System.Windows.Forms.Label()
        Me.lbl2_1yTargetEst = New System.Windows.Forms.Label()
        Me.lbl2_DaysRange = New System.Windows.Forms.Label()
        Me.lbl2_Change = New System.Windows.Forms.Label()
        Me.lbl2_TradeTime = New System.Windows.Forms.Label()
        Me.lbl2_LastTrade = New System.Windows.Forms.Label()
        Me.img2 = New System.Windows.Forms.PictureBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.tab_Tools = New System.Windows.Forms.TabPage()
        Me.pb_Tool_UpdateJob = New Framework.Controls.XpProgressBar()
        Me.pb_Tool_AddJob = New Framework.Controls.XpProgressBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.btn_DeleteAdvanceTableData = New EnhancedGlassButton.GlassButton()
        Me.btn_DeleteBasicTableData = New EnhancedGlassButton.GlassButton()
        Me.btn_DeleteSplitData = New EnhancedGlassButton.GlassButton()
        Me.GlassButton8 = New EnhancedGlassButton.GlassButton()
        Me.GlassButton7 = New EnhancedGlassButton.GlassButton()
        Me.GlassButton6 = New EnhancedGlassButton.GlassButton()
        Me.GlassButton5 = New EnhancedGlassButton.GlassButton()
        Me.GlassButton4 = New EnhancedGlassButton.GlassButton()
        Me.btn_BackupDatabase = New EnhancedGlassButton.GlassButton()
        Me.btn_RestoreDatabase = New EnhancedGlassButton.GlassButton()
        Me.GlassButton3 = New EnhancedGlassButton.GlassButton()
        Me.GlassButton2 = New EnhancedGlassButton.GlassButton()
        Me.GlassButton1 = New EnhancedGlassButton.GlassButton()
        Me.btn_ShowAdvanceTableData = New EnhancedGlassButton.GlassButton()
        Me.btn_ShowBasicTableData = New EnhancedGlassButton.GlassButton()
        Me.btn_AdvancedTools_ShowDBTables = New EnhancedGlassButton.GlassButton()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.btn_ClearAdvanceSQLCommand = New EnhancedGlassButton.GlassButton()
        Me.btn_SaveAdvanceSQLCommand = New EnhancedGlassButton.GlassButton()
        Me.btn_OpenAdvanceSQLCommand = New EnhancedGlassButton.GlassButton()
        Me.btn_RunAdvanceSQLCommand = New EnhancedGlassButton.GlassButton()
        Me.rtxt_SQLCommandLine = New System.Windows.Forms.RichTextBox()
        Me.lbl_AdvancedToolMessage = New System.Windows.Forms.Label()
        Me.DGV_Advance = New System.Windows.Forms.DataGridView()
        Me.tab_Notes = New System.Windows.Forms.TabPage()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.btn_RefreshNotes = New EnhancedGlassButton.GlassButton()
        Me.btn_CancelNotes = New EnhancedGlassButton.GlassButton()
        Me.btn_SaveNotes = New EnhancedGlassButton.GlassButton()
        Me.btn_EditNote = New EnhancedGlassButton.GlassButton()
        Me.rtxt_Notes = New System.Windows.Forms.RichTextBox()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MainStatusBarText2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MainStatusBarLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MainStatusBarText = New System.Windows.Forms.ToolStripStatusLabel()
        Me.bt_PopUpMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.bt_PopUpMenu_Find = New System.Windows.Forms.ToolStripMenuItem()
        Me.bt_PopUpMenu_SelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.bt_PopUpMenu_AddSymbolsData = New System.Windows.Forms.ToolStripMenuItem()
        Me.bt_PopUpMenu_UpdateSymbolsData = New System.Windows.Forms.ToolStripMenuItem()
        Me.bt_PopUpMenu_Delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.bt_PopUpMenu_Export = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.bt_PopUpMenu_RefreshTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitTable_PopUpMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SplitTable_PopUpMenu_Find = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitTable_PopUpMenu_SelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SplitTable_PopUpMenu_Delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.SplitTable_PopUpMenu_Export = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitTable_PopUpMenu_RefreshTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.at_PopUpMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.at_PopUpMenu_Find = New System.Windows.Forms.ToolStripMenuItem()
        Me.at_PopUpMenu_SelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.at_PopUpMenu_AddSymbolsData = New System.Windows.Forms.ToolStripMenuItem()
        Me.at_PopUpMenu_Update = New System.Windows.Forms.ToolStripMenuItem()
        Me.at_PopUpMenu_Delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.at_PopUpMenu_Export = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.at_PopUpMenu_RefreshTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServerTasksToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServerModeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutStocksLanriDorToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.timer_Time = New System.Windows.Forms.Timer(Me.components)
        Me.Menu_File = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Configure = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_File_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Configure_ServerTasks = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Configure_ServerMode = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_About = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigureToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl_Clock = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MainMenu_File = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenu_File_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenu_Configure = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenu_Configure_ServerTasks = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenu_Configure_ServerMode = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenu_Help = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenu_Help_About = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lbl_TitleBar = New System.Windows.Forms.Button()
        Me.btn_MinimizeApplication = New EnhancedGlassButton.GlassButton()
        Me.btn_ExitApplication = New EnhancedGlassButton.GlassButton()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.SingleView_PopUpMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SingleView_PopUpMenu_ExportTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.tab_ManageSplitData.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.dgSplit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.tab_Home.SuspendLayout()
        CType(Me.DGV_Background, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_LoadData.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gb_BasicDataTable.SuspendLayout()
        Me.gb_MainDataTable.SuspendLayout()
        Me.tab_ManageMainData.SuspendLayout()
        CType(Me.DGV_SingleView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGV_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_GetQuote.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.img1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.img3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.img2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_Tools.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.DGV_Advance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_Notes.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.bt_PopUpMenu.SuspendLayout()
        Me.SplitTable_PopUpMenu.SuspendLayout()
        Me.at_PopUpMenu.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SingleView_PopUpMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'FileToolStripMenuItem1
        '
        Me.FileToolStripMenuItem1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileToolStripMenuItem1.Name = "FileToolStripMenuItem1"
        Me.FileToolStripMenuItem1.Size = New System.Drawing.Size(38, 20)
        Me.FileToolStripMenuItem1.Text = "&File"
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.ExitToolStripMenuItem1.Text = "E&xit"
        '
        'ConfigureToolStripMenuItem1
        '
        Me.ConfigureToolStripMenuItem1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfigureToolStripMenuItem1.Name = "ConfigureToolStripMenuItem1"
        Me.ConfigureToolStripMenuItem1.Size = New System.Drawing.Size(74, 20)
        Me.ConfigureToolStripMenuItem1.Text = "&Configure"
        '
        'ServerTasksToolStripMenuItem
        '
        Me.ServerTasksToolStripMenuItem.Name = "ServerTasksToolStripMenuItem"
        Me.ServerTasksToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ServerTasksToolStripMenuItem.Text = "Server &Tasks"
        '
        'ServerModeToolStripMenuItem
        '
        Me.ServerModeToolStripMenuItem.Name = "ServerModeToolStripMenuItem"
        Me.ServerModeToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ServerModeToolStripMenuItem.Text = "Server &Mode"
        '
        'AboutToolStripMenuItem1
        '
        Me.AboutToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutStocksLanriDorToolStripMenuItem})
        Me.AboutToolStripMenuItem1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AboutToolStripMenuItem1.Name = "AboutToolStripMenuItem1"
        Me.AboutToolStripMenuItem1.Size = New System.Drawing.Size(45, 20)
        Me.AboutToolStripMenuItem1.Text = "&Help"
        '
        'AboutStocksLanriDorToolStripMenuItem
        '
        Me.AboutStocksLanriDorToolStripMenuItem.Name = "AboutStocksLanriDorToolStripMenuItem"
        Me.AboutStocksLanriDorToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.AboutStocksLanriDorToolStripMenuItem.Text = "&About Stocks LanriDor"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(38, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(95, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'ConfigureToolStripMenuItem
        '
        Me.ConfigureToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Configure_ServerMode})
        Me.ConfigureToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfigureToolStripMenuItem.Name = "ConfigureToolStripMenuItem"
        Me.ConfigureToolStripMenuItem.Size = New System.Drawing.Size(74, 20)
        Me.ConfigureToolStripMenuItem.Text = "&Configure"
        '
        'Configure_ServerMode
        '
        Me.Configure_ServerMode.Name = "Configure_ServerMode"
        Me.Configure_ServerMode.Size = New System.Drawing.Size(147, 22)
        Me.Configure_ServerMode.Text = "Server &Mode"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(45, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(108, 22)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'tab_ManageSplitData
        '
        Me.tab_ManageSplitData.BackColor = System.Drawing.Color.Silver
        Me.tab_ManageSplitData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tab_ManageSplitData.Controls.Add(Me.Panel7)
        Me.tab_ManageSplitData.Location = New System.Drawing.Point(4, 22)
        Me.tab_ManageSplitData.Name = "tab_ManageSplitData"
        Me.tab_ManageSplitData.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_ManageSplitData.Size = New System.Drawing.Size(1354, 552)
        Me.tab_ManageSplitData.TabIndex = 2
        Me.tab_ManageSplitData.Text = "Manage Split Data"
        Me.tab_ManageSplitData.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.Black
        Me.Panel7.BackgroundImage = CType(resources.GetObject("Panel7.BackgroundImage"), System.Drawing.Image)
        Me.Panel7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.GroupBox5)
        Me.Panel7.Controls.Add(Me.dgSplit)
        Me.Panel7.Location = New System.Drawing.Point(-1, -1)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1354, 581)
        Me.Panel7.TabIndex = 25
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.btn_RefreshSplitTable)
        Me.GroupBox5.Controls.Add(Me.btn_GetSplitData)
        Me.GroupBox5.Controls.Add(Me.Label54)
        Me.GroupBox5.Controls.Add(Me.cb_Month)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.cb_Year)
        Me.GroupBox5.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox5.Location = New System.Drawing.Point(-1, -1)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(1354, 46)
        Me.GroupBox5.TabIndex = 35
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Split Data"
        '
        'btn_RefreshSplitTable
        '
        Me.btn_RefreshSplitTable.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_RefreshSplitTable.BackgroundImage = CType(resources.GetObject("btn_RefreshSplitTable.BackgroundImage"), System.Drawing.Image)
        Me.btn_RefreshSplitTable.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_RefreshSplitTable.GlowColor = System.Drawing.Color.Lime
        Me.btn_RefreshSplitTable.Location = New System.Drawing.Point(373, 16)
        Me.btn_RefreshSplitTable.Name = "btn_RefreshSplitTable"
        Me.btn_RefreshSplitTable.Size = New System.Drawing.Size(120, 20)
        Me.btn_RefreshSplitTable.TabIndex = 93
        Me.btn_RefreshSplitTable.Text = "Refresh Table"
        '
        'btn_GetSplitData
        '
        Me.btn_GetSplitData.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_GetSplitData.BackgroundImage = CType(resources.GetObject("btn_GetSplitData.BackgroundImage"), System.Drawing.Image)
        Me.btn_GetSplitData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_GetSplitData.GlowColor = System.Drawing.Color.Lime
        Me.btn_GetSplitData.Location = New System.Drawing.Point(247, 16)
        Me.btn_GetSplitData.Name = "btn_GetSplitData"
        Me.btn_GetSplitData.Size = New System.Drawing.Size(120, 20)
        Me.btn_GetSplitData.TabIndex = 92
        Me.btn_GetSplitData.Text = "Get Split Data"
        '
        'Label54
        '
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label54.ForeColor = System.Drawing.Color.Yellow
        Me.Label54.Location = New System.Drawing.Point(126, 16)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(52, 21)
        Me.Label54.TabIndex = 34
        Me.Label54.Text = "Year:"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cb_Month
        '
        Me.cb_Month.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cb_Month.FormattingEnabled = True
        Me.cb_Month.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cb_Month.Location = New System.Drawing.Point(62, 16)
        Me.cb_Month.Name = "cb_Month"
        Me.cb_Month.Size = New System.Drawing.Size(61, 21)
        Me.cb_Month.TabIndex = 31
        '
        'Label21
        '
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.ForeColor = System.Drawing.Color.Yellow
        Me.Label21.Location = New System.Drawing.Point(9, 16)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(52, 21)
        Me.Label21.TabIndex = 33
        Me.Label21.Text = "Month:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cb_Year
        '
        Me.cb_Year.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cb_Year.FormattingEnabled = True
        Me.cb_Year.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
        Me.cb_Year.Location = New System.Drawing.Point(180, 16)
        Me.cb_Year.Name = "cb_Year"
        Me.cb_Year.Size = New System.Drawing.Size(61, 21)
        Me.cb_Year.TabIndex = 32
        '
        'dgSplit
        '
        Me.dgSplit.AllowUserToAddRows = False
        Me.dgSplit.AllowUserToDeleteRows = False
        Me.dgSplit.AllowUserToOrderColumns = True
        Me.dgSplit.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Lime
        Me.dgSplit.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgSplit.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgSplit.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgSplit.BackgroundColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgSplit.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgSplit.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgSplit.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgSplit.GridColor = System.Drawing.Color.White
        Me.dgSplit.Location = New System.Drawing.Point(-1, 46)
        Me.dgSplit.Name = "dgSplit"
        Me.dgSplit.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgSplit.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgSplit.RowHeadersVisible = False
        Me.dgSplit.RowHeadersWidth = 20
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Lime
        Me.dgSplit.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgSplit.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgSplit.Size = New System.Drawing.Size(1355, 506)
        Me.dgSplit.TabIndex = 7
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.tab_Home)
        Me.TabControl1.Controls.Add(Me.tab_LoadData)
        Me.TabControl1.Controls.Add(Me.tab_ManageMainData)
        Me.TabControl1.Controls.Add(Me.tab_ManageSplitData)
        Me.TabControl1.Controls.Add(Me.tab_GetQuote)
        Me.TabControl1.Controls.Add(Me.tab_Tools)
        Me.TabControl1.Controls.Add(Me.tab_Notes)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 50)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1362, 578)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 0
        '
        'tab_Home
        '
        Me.tab_Home.BackColor = System.Drawing.Color.Black
        Me.tab_Home.BackgroundImage = CType(resources.GetObject("tab_Home.BackgroundImage"), System.Drawing.Image)
        Me.tab_Home.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tab_Home.Controls.Add(Me.DGV_Background)
        Me.tab_Home.Location = New System.Drawing.Point(4, 22)
        Me.tab_Home.Name = "tab_Home"
        Me.tab_Home.Size = New System.Drawing.Size(1354, 552)
        Me.tab_Home.TabIndex = 7
        Me.tab_Home.Text = "Home"
        '
        'DGV_Background
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Background.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGV_Background.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Background.DefaultCellStyle = DataGridViewCellStyle7
        Me.DGV_Background.Location = New System.Drawing.Point(365, 137)
        Me.DGV_Background.Name = "DGV_Background"
        Me.DGV_Background.ReadOnly = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Background.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DGV_Background.Size = New System.Drawing.Size(327, 135)
        Me.DGV_Background.TabIndex = 0
        Me.DGV_Background.Visible = False
        '
        'tab_LoadData
        '
        Me.tab_LoadData.BackColor = System.Drawing.Color.Silver
        Me.tab_LoadData.BackgroundImage = CType(resources.GetObject("tab_LoadData.BackgroundImage"), System.Drawing.Image)
        Me.tab_LoadData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tab_LoadData.Controls.Add(Me.Panel9)
        Me.tab_LoadData.ForeColor = System.Drawing.Color.Black
        Me.tab_LoadData.Location = New System.Drawing.Point(4, 22)
        Me.tab_LoadData.Name = "tab_LoadData"
        Me.tab_LoadData.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_LoadData.Size = New System.Drawing.Size(1354, 552)
        Me.tab_LoadData.TabIndex = 0
        Me.tab_LoadData.Text = "Load Data"
        Me.tab_LoadData.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel9.BackColor = System.Drawing.Color.Black
        Me.Panel9.BackgroundImage = CType(resources.GetObject("Panel9.BackgroundImage"), System.Drawing.Image)
        Me.Panel9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.GroupBox2)
        Me.Panel9.Controls.Add(Me.gb_BasicDataTable)
        Me.Panel9.Controls.Add(Me.gb_MainDataTable)
        Me.Panel9.Location = New System.Drawing.Point(-1, -1)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(1356, 555)
        Me.Panel9.TabIndex = 19
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.pb_LoadData_UpdateAT)
        Me.GroupBox2.Controls.Add(Me.pb_LoadData_UpdateBT)
        Me.GroupBox2.Controls.Add(Me.Label64)
        Me.GroupBox2.Controls.Add(Me.Label62)
        Me.GroupBox2.Controls.Add(Me.lbl_UpateBTSource)
        Me.GroupBox2.Controls.Add(Me.lbl_UpateATSource)
        Me.GroupBox2.Controls.Add(Me.lbl_ATAutoUpdateSymbolsMessage)
        Me.GroupBox2.Controls.Add(Me.lbl_BTAutoUpdateSymbolsMessage)
        Me.GroupBox2.Controls.Add(Me.btn_UpdateBasicDBTable)
        Me.GroupBox2.Controls.Add(Me.btn_UpdateAdvanceDBTable)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox2.Location = New System.Drawing.Point(-1, 184)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1356, 89)
        Me.GroupBox2.TabIndex = 27
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Update Database"
        '
        'pb_LoadData_UpdateAT
        '
        Me.pb_LoadData_UpdateAT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb_LoadData_UpdateAT.ColorBackGround = System.Drawing.Color.Black
        Me.pb_LoadData_UpdateAT.ColorBarBorder = System.Drawing.Color.Lime
        Me.pb_LoadData_UpdateAT.ColorBarCenter = System.Drawing.Color.Lime
        Me.pb_LoadData_UpdateAT.ColorText = System.Drawing.Color.Red
        Me.pb_LoadData_UpdateAT.GradientStyle = Framework.Controls.GradientMode.VerticalCenter
        Me.pb_LoadData_UpdateAT.Location = New System.Drawing.Point(1139, 60)
        Me.pb_LoadData_UpdateAT.Name = "pb_LoadData_UpdateAT"
        Me.pb_LoadData_UpdateAT.Position = 0
        Me.pb_LoadData_UpdateAT.PositionMax = 100
        Me.pb_LoadData_UpdateAT.PositionMin = 0
        Me.pb_LoadData_UpdateAT.Size = New System.Drawing.Size(211, 21)
        Me.pb_LoadData_UpdateAT.SteepDistance = CType(0, Byte)
        Me.pb_LoadData_UpdateAT.SteepWidth = CType(1, Byte)
        Me.pb_LoadData_UpdateAT.TabIndex = 104
        Me.pb_LoadData_UpdateAT.TextShadowAlpha = CType(0, Byte)
        '
        'pb_LoadData_UpdateBT
        '
        Me.pb_LoadData_UpdateBT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb_LoadData_UpdateBT.ColorBackGround = System.Drawing.Color.Black
        Me.pb_LoadData_UpdateBT.ColorBarBorder = System.Drawing.Color.Lime
        Me.pb_LoadData_UpdateBT.ColorBarCenter = System.Drawing.Color.Lime
        Me.pb_LoadData_UpdateBT.ColorText = System.Drawing.Color.Red
        Me.pb_LoadData_UpdateBT.GradientStyle = Framework.Controls.GradientMode.VerticalCenter
        Me.pb_LoadData_UpdateBT.Location = New System.Drawing.Point(1139, 36)
        Me.pb_LoadData_UpdateBT.Name = "pb_LoadData_UpdateBT"
        Me.pb_LoadData_UpdateBT.Position = 0
        Me.pb_LoadData_UpdateBT.PositionMax = 100
        Me.pb_LoadData_UpdateBT.PositionMin = 0
        Me.pb_LoadData_UpdateBT.Size = New System.Drawing.Size(211, 21)
        Me.pb_LoadData_UpdateBT.SteepDistance = CType(0, Byte)
        Me.pb_LoadData_UpdateBT.SteepWidth = CType(1, Byte)
        Me.pb_LoadData_UpdateBT.TabIndex = 28
        Me.pb_LoadData_UpdateBT.TextShadowAlpha = CType(0, Byte)
        '
        'Label64
        '
        Me.Label64.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.ForeColor = System.Drawing.Color.Yellow
        Me.Label64.Location = New System.Drawing.Point(879, 14)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(471, 21)
        Me.Label64.TabIndex = 34
        Me.Label64.Text = "Status"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label62
        '
        Me.Label62.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.ForeColor = System.Drawing.Color.Yellow
        Me.Label62.Location = New System.Drawing.Point(149, 14)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(728, 21)
        Me.Label62.TabIndex = 35
        Me.Label62.Text = "Source"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_UpateBTSource
        '
        Me.lbl_UpateBTSource.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_UpateBTSource.BackColor = System.Drawing.Color.Black
        Me.lbl_UpateBTSource.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_UpateBTSource.ForeColor = System.Drawing.Color.Lime
        Me.lbl_UpateBTSource.Location = New System.Drawing.Point(149, 36)
        Me.lbl_UpateBTSource.Name = "lbl_UpateBTSource"
        Me.lbl_UpateBTSource.Size = New System.Drawing.Size(728, 21)
        Me.lbl_UpateBTSource.TabIndex = 96
        Me.lbl_UpateBTSource.Text = "Basic Data Table"
        Me.lbl_UpateBTSource.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_UpateATSource
        '
        Me.lbl_UpateATSource.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_UpateATSource.BackColor = System.Drawing.Color.Black
        Me.lbl_UpateATSource.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_UpateATSource.ForeColor = System.Drawing.Color.Lime
        Me.lbl_UpateATSource.Location = New System.Drawing.Point(149, 60)
        Me.lbl_UpateATSource.Name = "lbl_UpateATSource"
        Me.lbl_UpateATSource.Size = New System.Drawing.Size(728, 21)
        Me.lbl_UpateATSource.TabIndex = 97
        Me.lbl_UpateATSource.Text = "Advance Data Table"
        Me.lbl_UpateATSource.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ATAutoUpdateSymbolsMessage
        '
        Me.lbl_ATAutoUpdateSymbolsMessage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_ATAutoUpdateSymbolsMessage.BackColor = System.Drawing.Color.Black
        Me.lbl_ATAutoUpdateSymbolsMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ATAutoUpdateSymbolsMessage.ForeColor = System.Drawing.Color.Lime
        Me.lbl_ATAutoUpdateSymbolsMessage.Location = New System.Drawing.Point(879, 60)
        Me.lbl_ATAutoUpdateSymbolsMessage.Name = "lbl_ATAutoUpdateSymbolsMessage"
        Me.lbl_ATAutoUpdateSymbolsMessage.Size = New System.Drawing.Size(260, 21)
        Me.lbl_ATAutoUpdateSymbolsMessage.TabIndex = 103
        Me.lbl_ATAutoUpdateSymbolsMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_BTAutoUpdateSymbolsMessage
        '
        Me.lbl_BTAutoUpdateSymbolsMessage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_BTAutoUpdateSymbolsMessage.BackColor = System.Drawing.Color.Black
        Me.lbl_BTAutoUpdateSymbolsMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_BTAutoUpdateSymbolsMessage.ForeColor = System.Drawing.Color.Lime
        Me.lbl_BTAutoUpdateSymbolsMessage.Location = New System.Drawing.Point(879, 36)
        Me.lbl_BTAutoUpdateSymbolsMessage.Name = "lbl_BTAutoUpdateSymbolsMessage"
        Me.lbl_BTAutoUpdateSymbolsMessage.Size = New System.Drawing.Size(260, 21)
        Me.lbl_BTAutoUpdateSymbolsMessage.TabIndex = 102
        Me.lbl_BTAutoUpdateSymbolsMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_UpdateBasicDBTable
        '
        Me.btn_UpdateBasicDBTable.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_UpdateBasicDBTable.BackgroundImage = CType(resources.GetObject("btn_UpdateBasicDBTable.BackgroundImage"), System.Drawing.Image)
        Me.btn_UpdateBasicDBTable.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_UpdateBasicDBTable.GlowColor = System.Drawing.Color.Lime
        Me.btn_UpdateBasicDBTable.Location = New System.Drawing.Point(6, 36)
        Me.btn_UpdateBasicDBTable.Name = "btn_UpdateBasicDBTable"
        Me.btn_UpdateBasicDBTable.Size = New System.Drawing.Size(141, 20)
        Me.btn_UpdateBasicDBTable.TabIndex = 97
        Me.btn_UpdateBasicDBTable.Text = "Update"
        '
        'btn_UpdateAdvanceDBTable
        '
        Me.btn_UpdateAdvanceDBTable.AlternativeFocusBorderColor = System.Drawing.Color.White
        Me.btn_UpdateAdvanceDBTable.BackgroundImage = CType(resources.GetObject("btn_UpdateAdvanceDBTable.BackgroundImage"), System.Drawing.Image)
        Me.btn_UpdateAdvanceDBTable.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_UpdateAdvanceDBTable.GlowColor = System.Drawing.Color.Lime
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
