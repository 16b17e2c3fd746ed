Partial Class frmDownload
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDownload))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.chkTooltips = New System.Windows.Forms.CheckBox
        Me.cboMapType = New System.Windows.Forms.ComboBox
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.txtLatMax = New System.Windows.Forms.TextBox
        Me.txtLatMin = New System.Windows.Forms.TextBox
        Me.txtLonMax = New System.Windows.Forms.TextBox
        Me.txtLonMin = New System.Windows.Forms.TextBox
        Me.lblInfo = New System.Windows.Forms.Label
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.TableLayoutZoom = New System.Windows.Forms.TableLayoutPanel
        Me.picPanLt = New System.Windows.Forms.PictureBox
        Me.picPanUp = New System.Windows.Forms.PictureBox
        Me.picPanDn = New System.Windows.Forms.PictureBox
        Me.trkZoom = New System.Windows.Forms.TrackBar
        Me.picPanRt = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Map = New GMap.NET.WindowsForms.GMapControl
        Me.mnuMap = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuMapSelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMapSelectNone = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuMapZoom = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMapFind = New System.Windows.Forms.ToolStripMenuItem
        Me.tabSelect = New Dotnetrix.Controls.TabControl
        Me.TabPageSetup = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cboPCodeConv = New System.Windows.Forms.ComboBox
        Me.cboStaConv = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtEnd = New System.Windows.Forms.DateTimePicker
        Me.dtStart = New System.Windows.Forms.DateTimePicker
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.lstDataSource = New System.Windows.Forms.ListBox
        Me.lblDataSource = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnSetAOI = New System.Windows.Forms.Button
        Me.lblSetAOI = New System.Windows.Forms.Label
        Me.TabPageNetworks = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.lvNetworks = New WRDB.Controls.MyListView
        Me.mnuSelect = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuSelectOne = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSelectNone = New System.Windows.Forms.ToolStripMenuItem
        Me.lvNetworkInfo = New WRDB.Controls.MyListView
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblNumNetworks = New System.Windows.Forms.Label
        Me.TabPageNCDC = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel
        Me.lstNCDCState = New System.Windows.Forms.ListBox
        Me.lstNCDCCountry = New System.Windows.Forms.ListBox
        Me.lstNCDCDataset = New System.Windows.Forms.ListBox
        Me.TabPageStations = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel
        Me.txtFilterStaName = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.lvStations = New WRDB.Controls.MyListView
        Me.lblNumStations = New System.Windows.Forms.Label
        Me.TabPageParameters = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel
        Me.lvParameters = New WRDB.Controls.MyListView
        Me.lblNumParms = New System.Windows.Forms.Label
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel
        Me.txtFilterParmName = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TabPageSeries = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.lvSeries = New WRDB.Controls.MyListView
        Me.lblNumSeries = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lvSeriesInfo = New WRDB.Controls.MyListView
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblStationCount = New System.Windows.Forms.Label
        Me.lblParmCount = New System.Windows.Forms.Label
        Me.lblDataCount = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lnkCancel = New System.Windows.Forms.LinkLabel
        Me.btnHelp = New System.Windows.Forms.Button
        Me.tvParameter = New System.Windows.Forms.TreeView
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlResults = New System.Windows.Forms.TableLayoutPanel
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar
        Me.pnlProgress = New System.Windows.Forms.TableLayoutPanel
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblProgress = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TableLayoutZoom.SuspendLayout()
        CType(Me.picPanLt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPanUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPanDn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trkZoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPanRt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuMap.SuspendLayout()
        Me.tabSelect.SuspendLayout()
        Me.TabPageSetup.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPageNetworks.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.mnuSelect.SuspendLayout()
        Me.TabPageNCDC.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.TabPageStations.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.TabPageParameters.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TabPageSeries.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.pnlResults.SuspendLayout()
        Me.pnlProgress.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnOK, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCancel, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(890, 517)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnOK.Enabled = False
        Me.HelpProvider1.SetHelpString(Me.btnOK, resources.GetString("btnOK.HelpString"))
        Me.btnOK.Location = New System.Drawing.Point(3, 3)
        Me.btnOK.Name = "btnOK"
        Me.HelpProvider1.SetShowHelp(Me.btnOK, True)
        Me.btnOK.Size = New System.Drawing.Size(67, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "&Import"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(76, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(67, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        '
        'chkTooltips
        '
        Me.chkTooltips.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.chkTooltips.AutoSize = True
        Me.chkTooltips.Checked = True
        Me.chkTooltips.CheckState = System.Windows.Forms.CheckState.Checked
        Me.HelpProvider1.SetHelpString(Me.chkTooltips, "If checked, when you hover over a station the ID and name will appear as a toolti" & _
                "p; however it is more difficult to pan & zoom.")
        Me.chkTooltips.Location = New System.Drawing.Point(74, 359)
        Me.chkTooltips.Name = "chkTooltips"
        Me.HelpProvider1.SetShowHelp(Me.chkTooltips, True)
        Me.chkTooltips.Size = New System.Drawing.Size(150, 17)
        Me.chkTooltips.TabIndex = 4
        Me.chkTooltips.Text = "Show Station Info &Tooltips"
        Me.chkTooltips.UseVisualStyleBackColor = True
        Me.chkTooltips.Visible = False
        '
        'cboMapType
        '
        Me.cboMapType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboMapType.FormattingEnabled = True
        Me.HelpProvider1.SetHelpString(Me.cboMapType, "Select the desired basemap style")
        Me.cboMapType.Location = New System.Drawing.Point(3, 16)
        Me.cboMapType.MaxDropDownItems = 16
        Me.cboMapType.Name = "cboMapType"
        Me.HelpProvider1.SetShowHelp(Me.cboMapType, True)
        Me.cboMapType.Size = New System.Drawing.Size(287, 21)
        Me.cboMapType.TabIndex = 0
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.Controls.Add(Me.txtLatMax, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.txtLatMin, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.txtLonMax, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.txtLonMin, 0, 0)
        Me.HelpProvider1.SetHelpString(Me.TableLayoutPanel3, "This displays the corners of the area of interest.")
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(68, 382)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.HelpProvider1.SetShowHelp(Me.TableLayoutPanel3, True)
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(163, 48)
        Me.TableLayoutPanel3.TabIndex = 5
        Me.TableLayoutPanel3.Visible = False
        '
        'txtLatMax
        '
        Me.txtLatMax.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtLatMax.Enabled = False
        Me.txtLatMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLatMax.Location = New System.Drawing.Point(57, 3)
        Me.txtLatMax.Name = "txtLatMax"
        Me.txtLatMax.ReadOnly = True
        Me.txtLatMax.Size = New System.Drawing.Size(48, 18)
        Me.txtLatMax.TabIndex = 0
        Me.txtLatMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLatMin
        '
        Me.txtLatMin.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtLatMin.Enabled = False
        Me.txtLatMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLatMin.Location = New System.Drawing.Point(57, 27)
        Me.txtLatMin.Name = "txtLatMin"
        Me.txtLatMin.ReadOnly = True
        Me.txtLatMin.Size = New System.Drawing.Size(48, 18)
        Me.txtLatMin.TabIndex = 3
        Me.txtLatMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLonMax
        '
        Me.txtLonMax.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtLonMax.Enabled = False
        Me.txtLonMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLonMax.Location = New System.Drawing.Point(111, 15)
        Me.txtLonMax.Name = "txtLonMax"
        Me.txtLonMax.ReadOnly = True
        Me.TableLayoutPanel3.SetRowSpan(Me.txtLonMax, 2)
        Me.txtLonMax.Size = New System.Drawing.Size(49, 18)
        Me.txtLonMax.TabIndex = 2
        Me.txtLonMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLonMin
        '
        Me.txtLonMin.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtLonMin.Enabled = False
        Me.txtLonMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLonMin.Location = New System.Drawing.Point(3, 15)
        Me.txtLonMin.Name = "txtLonMin"
        Me.txtLonMin.ReadOnly = True
        Me.TableLayoutPanel3.SetRowSpan(Me.txtLonMin, 2)
        Me.txtLonMin.Size = New System.Drawing.Size(48, 18)
        Me.txtLonMin.TabIndex = 1
        Me.txtLonMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblInfo
        '
        Me.lblInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInfo.BackColor = System.Drawing.SystemColors.Info
        Me.lblInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInfo.Location = New System.Drawing.Point(78, 509)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(808, 44)
        Me.lblInfo.TabIndex = 5
        Me.lblInfo.Text = resources.GetString("lblInfo.Text")
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Location = New System.Drawing.Point(2, 2)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TableLayoutZoom)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Map)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.tabSelect)
        Me.SplitContainer1.Size = New System.Drawing.Size(1043, 501)
        Me.SplitContainer1.SplitterDistance = 710
        Me.SplitContainer1.SplitterWidth = 6
        Me.SplitContainer1.TabIndex = 0
        '
        'TableLayoutZoom
        '
        Me.TableLayoutZoom.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TableLayoutZoom.ColumnCount = 3
        Me.TableLayoutZoom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutZoom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutZoom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutZoom.Controls.Add(Me.picPanLt, 0, 1)
        Me.TableLayoutZoom.Controls.Add(Me.picPanUp, 0, 0)
        Me.TableLayoutZoom.Controls.Add(Me.picPanDn, 0, 2)
        Me.TableLayoutZoom.Controls.Add(Me.trkZoom, 0, 3)
        Me.TableLayoutZoom.Controls.Add(Me.picPanRt, 2, 1)
        Me.TableLayoutZoom.Controls.Add(Me.PictureBox1, 1, 1)
        Me.TableLayoutZoom.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutZoom.Name = "TableLayoutZoom"
        Me.TableLayoutZoom.RowCount = 4
        Me.TableLayoutZoom.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutZoom.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutZoom.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutZoom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutZoom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutZoom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutZoom.Size = New System.Drawing.Size(61, 188)
        Me.TableLayoutZoom.TabIndex = 1
        '
        'picPanLt
        '
        Me.picPanLt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.HelpProvider1.SetHelpString(Me.picPanLt, "Click on this button to pan to the adjacent area")
        Me.picPanLt.Image = Global.WRDB.Download.My.Resources.Resources.ArrowLt
        Me.picPanLt.Location = New System.Drawing.Point(3, 25)
        Me.picPanLt.Name = "picPanLt"
        Me.HelpProvider1.SetShowHelp(Me.picPanLt, True)
        Me.picPanLt.Size = New System.Drawing.Size(14, 16)
        Me.picPanLt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPanLt.TabIndex = 0
        Me.picPanLt.TabStop = False
        '
        'picPanUp
        '
        Me.picPanUp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutZoom.SetColumnSpan(Me.picPanUp, 3)
        Me.HelpProvider1.SetHelpString(Me.picPanUp, "Click on this button to pan to the adjacent area")
        Me.picPanUp.Image = Global.WRDB.Download.My.Resources.Resources.ArrowUp
        Me.picPanUp.Location = New System.Drawing.Point(22, 3)
        Me.picPanUp.Name = "picPanUp"
        Me.HelpProvider1.SetShowHelp(Me.picPanUp, True)
        Me.picPanUp.Size = New System.Drawing.Size(16, 16)
        Me.picPanUp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPanUp.TabIndex = 0
        Me.picPanUp.TabStop = False
        '
        'picPanDn
        '
        Me.picPanDn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutZoom.SetColumnSpan(Me.picPanDn, 3)
        Me.HelpProvider1.SetHelpString(Me.picPanDn, "Click on this button to pan to the adjacent area")
        Me.picPanDn.Image = Global.WRDB.Download.My.Resources.Resources.ArrowDn
        Me.picPanDn.Location = New System.Drawing.Point(22, 47)
        Me.picPanDn.Name = "picPanDn"
        Me.HelpProvider1.SetShowHelp(Me.picPanDn, True)
        Me.picPanDn.Size = New System.Drawing.Size(16, 16)
        Me.picPanDn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPanDn.TabIndex = 0
        Me.picPanDn.TabStop = False
        '
        'trkZoom
        '
        Me.trkZoom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.trkZoom.AutoSize = False
        Me.TableLayoutZoom.SetColumnSpan(Me.trkZoom, 3)
        Me.HelpProvider1.SetHelpString(Me.trkZoom, "Use this slider to zoom in and out of the map")
        Me.trkZoom.LargeChange = 1
        Me.trkZoom.Location = New System.Drawing.Point(11, 69)
        Me.trkZoom.Name = "trkZoom"
        Me.trkZoom.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.HelpProvider1.SetShowHelp(Me.trkZoom, True)
        Me.trkZoom.Size = New System.Drawing.Size(38, 116)
        Me.trkZoom.TabIndex = 0
        Me.trkZoom.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'picPanRt
        '
        Me.picPanRt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.HelpProvider1.SetHelpString(Me.picPanRt, "Click on this button to pan to the adjacent area")
        Me.picPanRt.Image = Global.WRDB.Download.My.Resources.Resources.ArrowRt
        Me.picPanRt.Location = New System.Drawing.Point(43, 25)
        Me.picPanRt.Name = "picPanRt"
        Me.HelpProvider1.SetShowHelp(Me.picPanRt, True)
        Me.picPanRt.Size = New System.Drawing.Size(15, 16)
        Me.picPanRt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPanRt.TabIndex = 0
        Me.picPanRt.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PictureBox1.Image = Global.WRDB.Download.My.Resources.Resources.ZoomPan2
        Me.PictureBox1.Location = New System.Drawing.Point(23, 25)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(14, 15)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Map
        '
        Me.Map.Bearing = 0.0!
        Me.Map.CanDragMap = True
        Me.Map.ContextMenuStrip = Me.mnuMap
        Me.Map.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Map.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Map.GrayScaleMode = False
        Me.HelpProvider1.SetHelpString(Me.Map, resources.GetString("Map.HelpString"))
        Me.Map.LevelsKeepInMemmory = 5
        Me.Map.Location = New System.Drawing.Point(0, 0)
        Me.Map.MapType = GMap.NET.MapType.BingMap
        Me.Map.MarkersEnabled = True
        Me.Map.MaxZoom = 17
        Me.Map.MinZoom = 2
        Me.Map.MouseWheelZoomType = GMap.NET.MouseWheelZoomType.MousePositionWithoutCenter
        Me.Map.Name = "Map"
        Me.Map.NegativeMode = False
        Me.Map.PolygonsEnabled = True
        Me.Map.RetryLoadTile = 0
        Me.Map.RoutesEnabled = True
        Me.HelpProvider1.SetShowHelp(Me.Map, True)
        Me.Map.ShowTileGridLines = False
        Me.Map.Size = New System.Drawing.Size(710, 501)
        Me.Map.TabIndex = 0
        Me.Map.Zoom = 0.0R
        '
        'mnuMap
        '
        Me.mnuMap.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMapSelectAll, Me.mnuMapSelectNone, Me.ToolStripSeparator1, Me.mnuMapZoom, Me.mnuMapFind})
        Me.mnuMap.Name = "mnuMap"
        Me.mnuMap.Size = New System.Drawing.Size(206, 98)
        '
        'mnuMapSelectAll
        '
        Me.mnuMapSelectAll.Name = "mnuMapSelectAll"
        Me.mnuMapSelectAll.Size = New System.Drawing.Size(205, 22)
        Me.mnuMapSelectAll.Text = "Select &All Stations"
        '
        'mnuMapSelectNone
        '
        Me.mnuMapSelectNone.Name = "mnuMapSelectNone"
        Me.mnuMapSelectNone.Size = New System.Drawing.Size(205, 22)
        Me.mnuMapSelectNone.Text = "Select &No Stations"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(202, 6)
        '
        'mnuMapZoom
        '
        Me.mnuMapZoom.Name = "mnuMapZoom"
        Me.mnuMapZoom.Size = New System.Drawing.Size(205, 22)
        Me.mnuMapZoom.Text = "&Zoom to Area of Interest"
        '
        'mnuMapFind
        '
        Me.mnuMapFind.Name = "mnuMapFind"
        Me.mnuMapFind.Size = New System.Drawing.Size(205, 22)
        Me.mnuMapFind.Text = "&Find Location..."
        '
        'tabSelect
        '
        Me.tabSelect.Alignment = System.Windows.Forms.TabAlignment.Right
        Me.tabSelect.Controls.Add(Me.TabPageSetup)
        Me.tabSelect.Controls.Add(Me.TabPageNetworks)
        Me.tabSelect.Controls.Add(Me.TabPageNCDC)
        Me.tabSelect.Controls.Add(Me.TabPageStations)
        Me.tabSelect.Controls.Add(Me.TabPageParameters)
        Me.tabSelect.Controls.Add(Me.TabPageSeries)
        Me.tabSelect.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabSelect.HotTrack = True
        Me.tabSelect.Location = New System.Drawing.Point(0, 0)
        Me.tabSelect.Multiline = True
        Me.tabSelect.Name = "tabSelect"
        Me.tabSelect.SelectedIndex = 0
        Me.tabSelect.Size = New System.Drawing.Size(327, 501)
        Me.tabSelect.TabIndex = 0
        '
        'TabPageSetup
        '
        Me.TabPageSetup.Controls.Add(Me.TableLayoutPanel6)
        Me.TabPageSetup.Location = New System.Drawing.Point(4, 4)
        Me.TabPageSetup.Name = "TabPageSetup"
        Me.TabPageSetup.Size = New System.Drawing.Size(299, 493)
        Me.TabPageSetup.TabIndex = 0
        Me.TabPageSetup.Text = "Setup"
        Me.TabPageSetup.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 1
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.GroupBox2, 0, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.chkTooltips, 0, 4)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel3, 0, 5)
        Me.TableLayoutPanel6.Controls.Add(Me.GroupBox4, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.GroupBox7, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.GroupBox1, 0, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.btnSetAOI, 0, 6)
        Me.TableLayoutPanel6.Controls.Add(Me.lblSetAOI, 0, 7)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 8
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(299, 493)
        Me.TableLayoutPanel6.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.cboPCodeConv)
        Me.GroupBox2.Controls.Add(Me.cboStaConv)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 236)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(293, 70)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Conversion Groups"
        Me.GroupBox2.Visible = False
        '
        'cboPCodeConv
        '
        Me.cboPCodeConv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPCodeConv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPCodeConv.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cboPCodeConv, "If something other than '(None)' is selected, that conversion group will be used t" & _
                "o convert imported Station IDs and PCodes using the Conversion Group Support tab" & _
                "le.")
        Me.cboPCodeConv.Location = New System.Drawing.Point(70, 45)
        Me.cboPCodeConv.Name = "cboPCodeConv"
        Me.HelpProvider1.SetShowHelp(Me.cboPCodeConv, True)
        Me.cboPCodeConv.Size = New System.Drawing.Size(217, 21)
        Me.cboPCodeConv.TabIndex = 3
        '
        'cboStaConv
        '
        Me.cboStaConv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboStaConv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStaConv.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cboStaConv, "If something other than '(None)' is selected, that conversion group will be used t" & _
                "o convert imported Station IDs and PCodes using the Conversion Group Support tab" & _
                "le.")
        Me.cboStaConv.Location = New System.Drawing.Point(70, 18)
        Me.cboStaConv.Name = "cboStaConv"
        Me.HelpProvider1.SetShowHelp(Me.cboStaConv, True)
        Me.cboStaConv.Size = New System.Drawing.Size(217, 21)
        Me.cboStaConv.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "&PCodes:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "&Stations:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.dtEnd)
        Me.GroupBox4.Controls.Add(Me.dtStart)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 162)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(293, 68)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Date Range"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "&End Date:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Start &Date:"
        '
        'dtEnd
        '
        Me.dtEnd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.HelpProvider1.SetHelpString(Me.dtEnd, "This is the ending date for the desired date range.")
        Me.dtEnd.Location = New System.Drawing.Point(70, 42)
        Me.dtEnd.Name = "dtEnd"
        Me.HelpProvider1.SetShowHelp(Me.dtEnd, True)
        Me.dtEnd.Size = New System.Drawing.Size(217, 20)
        Me.dtEnd.TabIndex = 3
        '
        'dtStart
        '
        Me.dtStart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.HelpProvider1.SetHelpString(Me.dtStart, "This is the beginning date for the desired date range.")
        Me.dtStart.Location = New System.Drawing.Point(70, 16)
        Me.dtStart.Name = "dtStart"
        Me.HelpProvider1.SetShowHelp(Me.dtStart, True)
        Me.dtStart.Size = New System.Drawing.Size(217, 20)
        Me.dtStart.TabIndex = 1
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.SplitContainer2)
        Me.GroupBox7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox7.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(293, 153)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "&Data Source"
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer2.Location = New System.Drawing.Point(3, 16)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.lstDataSource)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.lblDataSource)
        Me.SplitContainer2.Size = New System.Drawing.Size(287, 134)
        Me.SplitContainer2.SplitterDistance = 44
        Me.SplitContainer2.TabIndex = 0
        '
        'lstDataSource
        '
        Me.lstDataSource.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstDataSource.FormattingEnabled = True
        Me.HelpProvider1.SetHelpString(Me.lstDataSource, "The list of available data sources is shown here. When you select one, a descripti" & _
                "on is briefly shown in the information area at the bottom of the screen.")
        Me.lstDataSource.IntegralHeight = False
        Me.lstDataSource.Location = New System.Drawing.Point(0, 0)
        Me.lstDataSource.Name = "lstDataSource"
        Me.HelpProvider1.SetShowHelp(Me.lstDataSource, True)
        Me.lstDataSource.Size = New System.Drawing.Size(287, 44)
        Me.lstDataSource.TabIndex = 0
        '
        'lblDataSource
        '
        Me.lblDataSource.BackColor = System.Drawing.SystemColors.Info
        Me.lblDataSource.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDataSource.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDataSource.Location = New System.Drawing.Point(0, 0)
        Me.lblDataSource.Name = "lblDataSource"
        Me.lblDataSource.Size = New System.Drawing.Size(287, 86)
        Me.lblDataSource.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.lblDataSource, "Click to display web site.")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboMapType)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(3, 312)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(293, 41)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Map &Type"
        '
        'btnSetAOI
        '
        Me.btnSetAOI.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider1.SetHelpString(Me.btnSetAOI, "You must select an Area of Interest before stations can appear on the map. Click " & _
                "this button and then move your mouse to the map and left-click to drag a rectangu" & _
                "lar area which will define your AOI.")
        Me.btnSetAOI.Location = New System.Drawing.Point(3, 436)
        Me.btnSetAOI.Name = "btnSetAOI"
        Me.HelpProvider1.SetShowHelp(Me.btnSetAOI, True)
        Me.btnSetAOI.Size = New System.Drawing.Size(293, 24)
        Me.btnSetAOI.TabIndex = 6
        Me.btnSetAOI.Text = "Set Area of &Interest..."
        Me.btnSetAOI.UseVisualStyleBackColor = True
        '
        'lblSetAOI
        '
        Me.lblSetAOI.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSetAOI.BackColor = System.Drawing.SystemColors.Info
        Me.lblSetAOI.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSetAOI.ForeColor = System.Drawing.Color.Red
        Me.lblSetAOI.Location = New System.Drawing.Point(3, 463)
        Me.lblSetAOI.Name = "lblSetAOI"
        Me.lblSetAOI.Size = New System.Drawing.Size(293, 30)
        Me.lblSetAOI.TabIndex = 7
        Me.lblSetAOI.Text = "Click on map using left mouse button and drag window to define area of interest (" & _
            "or click here to cancel)..."
        Me.lblSetAOI.Visible = False
        '
        'TabPageNetworks
        '
        Me.TabPageNetworks.Controls.Add(Me.TableLayoutPanel5)
        Me.TabPageNetworks.Location = New System.Drawing.Point(4, 4)
        Me.TabPageNetworks.Name = "TabPageNetworks"
        Me.TabPageNetworks.Size = New System.Drawing.Size(297, 493)
        Me.TabPageNetworks.TabIndex = 1
        Me.TabPageNetworks.Text = "Networks"
        Me.TabPageNetworks.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.lvNetworks, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.lvNetworkInfo, 0, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.Label13, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.lblNumNetworks, 0, 1)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 4
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(365, 496)
        Me.TableLayoutPanel5.TabIndex = 0
        '
        'lvNetworks
        '
        Me.lvNetworks.CheckBoxes = True
        Me.lvNetworks.CheckOnClick = True
        Me.lvNetworks.ContextMenuStrip = Me.mnuSelect
        Me.lvNetworks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvNetworks.FullRowSelect = True
        Me.lvNetworks.GridLines = True
        Me.lvNetworks.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.HelpProvider1.SetHelpString(Me.lvNetworks, "When the CUAHSI data source is selected, you can refine your search to include on" & _
                "ly selected data networks here.")
        Me.lvNetworks.HideSelectedRow = True
        Me.lvNetworks.Location = New System.Drawing.Point(3, 3)
        Me.lvNetworks.MultiSelect = False
        Me.lvNetworks.Name = "lvNetworks"
        Me.HelpProvider1.SetShowHelp(Me.lvNetworks, True)
        Me.lvNetworks.Size = New System.Drawing.Size(359, 257)
        Me.lvNetworks.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvNetworks.TabIndex = 0
        Me.lvNetworks.UseCompatibleStateImageBehavior = False
        Me.lvNetworks.View = System.Windows.Forms.View.Details
        '
        'mnuSelect
        '
        Me.mnuSelect.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSelectOne, Me.mnuSelectAll, Me.mnuSelectNone})
        Me.mnuSelect.Name = "mnuList"
        Me.mnuSelect.Size = New System.Drawing.Size(143, 70)
        '
        'mnuSelectOne
        '
        Me.mnuSelectOne.Name = "mnuSelectOne"
        Me.mnuSelectOne.Size = New System.Drawing.Size(142, 22)
        Me.mnuSelectOne.Text = "Select &One"
        '
        'mnuSelectAll
        '
        Me.mnuSelectAll.Name = "mnuSelectAll"
        Me.mnuSelectAll.Size = New System.Drawing.Size(142, 22)
        Me.mnuSelectAll.Text = "Select &All"
        '
        'mnuSelectNone
        '
        Me.mnuSelectNone.Name = "mnuSelectNone"
        Me.mnuSelectNone.Size = New System.Drawing.Size(142, 22)
        Me.mnuSelectNone.Text = "Select &None"
        '
        'lvNetworkInfo
        '
        Me.lvNetworkInfo.CheckBoxes = True
        Me.lvNetworkInfo.CheckOnClick = False
        Me.lvNetworkInfo.ContextMenuStrip = Me.mnuSelect
        Me.lvNetworkInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvNetworkInfo.FullRowSelect = True
        Me.lvNetworkInfo.GridLines = True
        Me.lvNetworkInfo.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.HelpProvider1.SetHelpString(Me.lvNetworkInfo, "This is all information associated with the networks selected above.")
        Me.lvNetworkInfo.HideSelectedRow = False
        Me.lvNetworkInfo.Location = New System.Drawing.Point(3, 299)
        Me.lvNetworkInfo.MultiSelect = False
        Me.lvNetworkInfo.Name = "lvNetworkInfo"
        Me.HelpProvider1.SetShowHelp(Me.lvNetworkInfo, True)
        Me.lvNetworkInfo.Size = New System.Drawing.Size(359, 194)
        Me.lvNetworkInfo.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvNetworkInfo.TabIndex = 3
        Me.lvNetworkInfo.UseCompatibleStateImageBehavior = False
        Me.lvNetworkInfo.View = System.Windows.Forms.View.Details
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(111, 279)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(142, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Details on Selected Network"
        '
        'lblNumNetworks
        '
        Me.lblNumNetworks.AutoSize = True
        Me.lblNumNetworks.Location = New System.Drawing.Point(3, 263)
        Me.lblNumNetworks.Name = "lblNumNetworks"
        Me.lblNumNetworks.Size = New System.Drawing.Size(107, 13)
        Me.lblNumNetworks.TabIndex = 1
        Me.lblNumNetworks.Text = "Number of Networks:"
        '
        'TabPageNCDC
        '
        Me.TabPageNCDC.Controls.Add(Me.TableLayoutPanel10)
        Me.TabPageNCDC.Location = New System.Drawing.Point(4, 4)
        Me.TabPageNCDC.Name = "TabPageNCDC"
        Me.TabPageNCDC.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageNCDC.Size = New System.Drawing.Size(297, 493)
        Me.TabPageNCDC.TabIndex = 2
        Me.TabPageNCDC.Text = "Location && Dataset"
        Me.TabPageNCDC.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.ColumnCount = 2
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.lstNCDCState, 1, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.lstNCDCCountry, 0, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.lstNCDCDataset, 0, 1)
        Me.TableLayoutPanel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 2
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(289, 487)
        Me.TableLayoutPanel10.TabIndex = 0
        '
        'lstNCDCState
        '
        Me.lstNCDCState.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstNCDCState.FormattingEnabled = True
        Me.lstNCDCState.Location = New System.Drawing.Point(147, 3)
        Me.lstNCDCState.Name = "lstNCDCState"
        Me.lstNCDCState.Size = New System.Drawing.Size(139, 429)
        Me.lstNCDCState.TabIndex = 1
        '
        'lstNCDCCountry
        '
        Me.lstNCDCCountry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstNCDCCountry.FormattingEnabled = True
        Me.lstNCDCCountry.Location = New System.Drawing.Point(3, 3)
        Me.lstNCDCCountry.Name = "lstNCDCCountry"
        Me.lstNCDCCountry.Size = New System.Drawing.Size(138, 429)
        Me.lstNCDCCountry.TabIndex = 0
        '
        'lstNCDCDataset
        '
        Me.TableLayoutPanel10.SetColumnSpan(Me.lstNCDCDataset, 2)
        Me.lstNCDCDataset.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstNCDCDataset.FormattingEnabled = True
        Me.lstNCDCDataset.Items.AddRange(New Object() {"Daily", "Surface Daily", "Surface Hourly"})
        Me.lstNCDCDataset.Location = New System.Drawing.Point(3, 438)
        Me.lstNCDCDataset.Name = "lstNCDCDataset"
        Me.lstNCDCDataset.Size = New System.Drawing.Size(283, 46)
        Me.lstNCDCDataset.TabIndex = 2
        '
        'TabPageStations
        '
        Me.TabPageStations.Controls.Add(Me.TableLayoutPanel4)
        Me.TabPageStations.Location = New System.Drawing.Point(4, 4)
        Me.TabPageStations.Name = "TabPageStations"
        Me.TabPageStations.Size = New System.Drawing.Size(297, 493)
        Me.TabPageStations.TabIndex = 3
        Me.TabPageStations.Text = "Stations"
        Me.TabPageStations.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.TableLayoutPanel9, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.lvStations, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblNumStations, 0, 2)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 3
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(369, 493)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.ColumnCount = 2
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.txtFilterStaName, 1, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label12, 0, 0)
        Me.TableLayoutPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(3, 448)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 1
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(363, 29)
        Me.TableLayoutPanel9.TabIndex = 1
        '
        'txtFilterStaName
        '
        Me.txtFilterStaName.AcceptsReturn = True
        Me.txtFilterStaName.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider1.SetHelpString(Me.txtFilterStaName, "Enter a partial text string to filter the station list, then press the Enter key " & _
                "to refresh the list.")
        Me.txtFilterStaName.Location = New System.Drawing.Point(108, 4)
        Me.txtFilterStaName.Multiline = True
        Me.txtFilterStaName.Name = "txtFilterStaName"
        Me.HelpProvider1.SetShowHelp(Me.txtFilterStaName, True)
        Me.txtFilterStaName.Size = New System.Drawing.Size(252, 20)
        Me.txtFilterStaName.TabIndex = 1
        Me.txtFilterStaName.WordWrap = False
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(3, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(99, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Station Name &Filter:"
        '
        'lvStations
        '
        Me.lvStations.CheckBoxes = True
        Me.lvStations.CheckOnClick = False
        Me.lvStations.ContextMenuStrip = Me.mnuSelect
        Me.lvStations.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvStations.FullRowSelect = True
        Me.lvStations.GridLines = True
        Me.lvStations.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.HelpProvider1.SetHelpString(Me.lvStations, "Stations in the area of interest provided by the selected data networks are liste" & _
                "d here.")
        Me.lvStations.HideSelectedRow = False
        Me.lvStations.Location = New System.Drawing.Point(3, 3)
        Me.lvStations.MultiSelect = False
        Me.lvStations.Name = "lvStations"
        Me.HelpProvider1.SetShowHelp(Me.lvStations, True)
        Me.lvStations.Size = New System.Drawing.Size(363, 439)
        Me.lvStations.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvStations.TabIndex = 0
        Me.lvStations.UseCompatibleStateImageBehavior = False
        Me.lvStations.View = System.Windows.Forms.View.Details
        '
        'lblNumStations
        '
        Me.lblNumStations.AutoSize = True
        Me.lblNumStations.Location = New System.Drawing.Point(3, 480)
        Me.lblNumStations.Name = "lblNumStations"
        Me.lblNumStations.Size = New System.Drawing.Size(100, 13)
        Me.lblNumStations.TabIndex = 2
        Me.lblNumStations.Text = "Number of Stations:"
        '
        'TabPageParameters
        '
        Me.TabPageParameters.Controls.Add(Me.TableLayoutPanel7)
        Me.TabPageParameters.Location = New System.Drawing.Point(4, 4)
        Me.TabPageParameters.Name = "TabPageParameters"
        Me.TabPageParameters.Size = New System.Drawing.Size(297, 493)
        Me.TabPageParameters.TabIndex = 4
        Me.TabPageParameters.Text = "Parameters"
        Me.TabPageParameters.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.ColumnCount = 1
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.lvParameters, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.lblNumParms, 0, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.TableLayoutPanel8, 0, 1)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 3
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(365, 496)
        Me.TableLayoutPanel7.TabIndex = 0
        '
        'lvParameters
        '
        Me.lvParameters.CheckBoxes = True
        Me.lvParameters.CheckOnClick = False
        Me.lvParameters.ContextMenuStrip = Me.mnuSelect
        Me.lvParameters.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvParameters.FullRowSelect = True
        Me.lvParameters.GridLines = True
        Me.lvParameters.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.HelpProvider1.SetHelpString(Me.lvParameters, "Available parameters are listed for all selected stations.")
        Me.lvParameters.HideSelectedRow = False
        Me.lvParameters.Location = New System.Drawing.Point(3, 3)
        Me.lvParameters.MultiSelect = False
        Me.lvParameters.Name = "lvParameters"
        Me.HelpProvider1.SetShowHelp(Me.lvParameters, True)
        Me.lvParameters.Size = New System.Drawing.Size(359, 442)
        Me.lvParameters.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvParameters.TabIndex = 0
        Me.lvParameters.UseCompatibleStateImageBehavior = False
        Me.lvParameters.View = System.Windows.Forms.View.Details
        '
        'lblNumParms
        '
        Me.lblNumParms.AutoSize = True
        Me.lblNumParms.Location = New System.Drawing.Point(3, 483)
        Me.lblNumParms.Name = "lblNumParms"
        Me.lblNumParms.Size = New System.Drawing.Size(124, 13)
        Me.lblNumParms.TabIndex = 2
        Me.lblNumParms.Text = "Number of Parameters: 0"
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.ColumnCount = 2
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.txtFilterParmName, 1, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Label8, 0, 0)
        Me.TableLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(3, 451)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 1
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(359, 29)
        Me.TableLayoutPanel8.TabIndex = 1
        '
        'txtFilterParmName
        '
        Me.txtFilterParmName.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider1.SetHelpString(Me.txtFilterParmName, "Enter a partial text string to filter the parameter list, then press the Enter ke" & _
                "y to refresh the list.")
        Me.txtFilterParmName.Location = New System.Drawing.Point(123, 4)
        Me.txtFilterParmName.Name = "txtFilterParmName"
        Me.HelpProvider1.SetShowHelp(Me.txtFilterParmName, True)
        Me.txtFilterParmName.Size = New System.Drawing.Size(233, 20)
        Me.txtFilterParmName.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(114, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Parameter Name &Filter:"
        '
        'TabPageSeries
        '
        Me.TabPageSeries.Controls.Add(Me.TableLayoutPanel2)
        Me.TabPageSeries.Location = New System.Drawing.Point(4, 4)
        Me.TabPageSeries.Name = "TabPageSeries"
        Me.TabPageSeries.Size = New System.Drawing.Size(297, 493)
        Me.TabPageSeries.TabIndex = 5
        Me.TabPageSeries.Text = "Series"
        Me.TabPageSeries.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.lvSeries, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblNumSeries, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label7, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.lvSeriesInfo, 0, 3)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 4
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(365, 496)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'lvSeries
        '
        Me.lvSeries.CheckBoxes = True
        Me.lvSeries.CheckOnClick = False
        Me.lvSeries.ContextMenuStrip = Me.mnuSelect
        Me.lvSeries.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvSeries.FullRowSelect = True
        Me.lvSeries.GridLines = True
        Me.lvSeries.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.HelpProvider1.SetHelpString(Me.lvSeries, "This is a list of the available data series associated with the selected stations " & _
                "and parameters. Highlight a series to display additional information below.")
        Me.lvSeries.HideSelectedRow = False
        Me.lvSeries.Location = New System.Drawing.Point(3, 3)
        Me.lvSeries.MultiSelect = False
        Me.lvSeries.Name = "lvSeries"
        Me.HelpProvider1.SetShowHelp(Me.lvSeries, True)
        Me.lvSeries.Size = New System.Drawing.Size(359, 257)
        Me.lvSeries.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvSeries.TabIndex = 0
        Me.lvSeries.UseCompatibleStateImageBehavior = False
        Me.lvSeries.View = System.Windows.Forms.View.Details
        '
        'lblNumSeries
        '
        Me.lblNumSeries.AutoSize = True
        Me.lblNumSeries.Location = New System.Drawing.Point(3, 263)
        Me.lblNumSeries.Name = "lblNumSeries"
        Me.lblNumSeries.Size = New System.Drawing.Size(100, 13)
        Me.lblNumSeries.TabIndex = 1
        Me.lblNumSeries.Text = "Number of Series: 0"
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(117, 279)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(131, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Details on Selected Series"
        '
        'lvSeriesInfo
        '
        Me.lvSeriesInfo.CheckBoxes = True
        Me.lvSeriesInfo.CheckOnClick = False
        Me.lvSeriesInfo.ContextMenuStrip = Me.mnuSelect
        Me.lvSeriesInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvSeriesInfo.FullRowSelect = True
        Me.lvSeriesInfo.GridLines = True
        Me.lvSeriesInfo.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.HelpProvider1.SetHelpString(Me.lvSeriesInfo, "This is all information associated with the data series selected above.")
        Me.lvSeriesInfo.HideSelectedRow = False
        Me.lvSeriesInfo.Location = New System.Drawing.Point(3, 299)
        Me.lvSeriesInfo.MultiSelect = False
        Me.lvSeriesInfo.Name = "lvSeriesInfo"
        Me.HelpProvider1.SetShowHelp(Me.lvSeriesInfo, True)
        Me.lvSeriesInfo.Size = New System.Drawing.Size(359, 194)
        Me.lvSeriesInfo.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvSeriesInfo.TabIndex = 3
        Me.lvSeriesInfo.UseCompatibleStateImageBehavior = False
        Me.lvSeriesInfo.View = System.Windows.Forms.View.Details
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.AutoSize = True
        Me.pnlResults.SetColumnSpan(Me.Label3, 6)
        Me.Label3.Location = New System.Drawing.Point(6, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(306, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Click ""Import"" button to import all data into active Working table"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 6)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Selected Stations:"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(130, 6)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(135, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Selected Parameter Types:"
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(299, 6)
        Me.Label6.Margin = New System.Windows.Forms.Padding(3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(141, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Max Observations Available:"
        '
        'lblStationCount
        '
        Me.lblStationCount.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblStationCount.AutoSize = True
        Me.lblStationCount.Location = New System.Drawing.Point(105, 6)
        Me.lblStationCount.Margin = New System.Windows.Forms.Padding(3)
        Me.lblStationCount.Name = "lblStationCount"
        Me.lblStationCount.Size = New System.Drawing.Size(19, 13)
        Me.lblStationCount.TabIndex = 1
        Me.lblStationCount.Text = "    "
        '
        'lblParmCount
        '
        Me.lblParmCount.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblParmCount.AutoSize = True
        Me.lblParmCount.Location = New System.Drawing.Point(271, 6)
        Me.lblParmCount.Margin = New System.Windows.Forms.Padding(3)
        Me.lblParmCount.Name = "lblParmCount"
        Me.lblParmCount.Size = New System.Drawing.Size(22, 13)
        Me.lblParmCount.TabIndex = 3
        Me.lblParmCount.Text = "     "
        '
        'lblDataCount
        '
        Me.lblDataCount.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblDataCount.AutoSize = True
        Me.lblDataCount.Location = New System.Drawing.Point(446, 6)
        Me.lblDataCount.Margin = New System.Windows.Forms.Padding(3)
        Me.lblDataCount.Name = "lblDataCount"
        Me.lblDataCount.Size = New System.Drawing.Size(19, 13)
        Me.lblDataCount.TabIndex = 5
        Me.lblDataCount.Text = "    "
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(3, 19)
        Me.ProgressBar1.MarqueeAnimationSpeed = 50
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(564, 18)
        Me.ProgressBar1.TabIndex = 2
        '
        'lnkCancel
        '
        Me.lnkCancel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lnkCancel.AutoSize = True
        Me.HelpProvider1.SetHelpString(Me.lnkCancel, "Click this to cancel an ongoing operation.")
        Me.lnkCancel.Location = New System.Drawing.Point(763, 22)
        Me.lnkCancel.Name = "lnkCancel"
        Me.HelpProvider1.SetShowHelp(Me.lnkCancel, True)
        Me.lnkCancel.Size = New System.Drawing.Size(40, 13)
        Me.lnkCancel.TabIndex = 4
        Me.lnkCancel.TabStop = True
        Me.lnkCancel.Text = "Cancel"
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider1.SetHelpString(Me.btnHelp, "Click this button to display the help manual.")
        Me.btnHelp.Location = New System.Drawing.Point(5, 520)
        Me.btnHelp.Name = "btnHelp"
        Me.HelpProvider1.SetShowHelp(Me.btnHelp, True)
        Me.btnHelp.Size = New System.Drawing.Size(67, 23)
        Me.btnHelp.TabIndex = 2
        Me.btnHelp.Text = "&Help"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'tvParameter
        '
        Me.tvParameter.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tvParameter.Location = New System.Drawing.Point(798, 2)
        Me.tvParameter.Name = "tvParameter"
        Me.tvParameter.Size = New System.Drawing.Size(150, 287)
        Me.tvParameter.TabIndex = 1
        '
        'pnlResults
        '
        Me.pnlResults.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlResults.BackColor = System.Drawing.SystemColors.Info
        Me.pnlResults.ColumnCount = 7
        Me.pnlResults.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.pnlResults.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.pnlResults.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.pnlResults.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.pnlResults.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.pnlResults.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.pnlResults.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 424.0!))
        Me.pnlResults.Controls.Add(Me.lblDataCount, 5, 0)
        Me.pnlResults.Controls.Add(Me.Label6, 4, 0)
        Me.pnlResults.Controls.Add(Me.Label5, 2, 0)
        Me.pnlResults.Controls.Add(Me.lblParmCount, 3, 0)
        Me.pnlResults.Controls.Add(Me.Label4, 0, 0)
        Me.pnlResults.Controls.Add(Me.Label3, 0, 1)
        Me.pnlResults.Controls.Add(Me.lblStationCount, 1, 0)
        Me.pnlResults.Location = New System.Drawing.Point(78, 508)
        Me.pnlResults.Name = "pnlResults"
        Me.pnlResults.Padding = New System.Windows.Forms.Padding(3)
        Me.pnlResults.RowCount = 2
        Me.pnlResults.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.pnlResults.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlResults.Size = New System.Drawing.Size(806, 45)
        Me.pnlResults.TabIndex = 3
        Me.pnlResults.Visible = False
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar2.Location = New System.Drawing.Point(573, 19)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(184, 18)
        Me.ProgressBar2.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.ProgressBar2.TabIndex = 3
        '
        'pnlProgress
        '
        Me.pnlProgress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlProgress.ColumnCount = 3
        Me.pnlProgress.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.pnlProgress.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.pnlProgress.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.pnlProgress.Controls.Add(Me.lnkCancel, 2, 1)
        Me.pnlProgress.Controls.Add(Me.ProgressBar1, 0, 1)
        Me.pnlProgress.Controls.Add(Me.ProgressBar2, 1, 1)
        Me.pnlProgress.Controls.Add(Me.Label9, 1, 0)
        Me.pnlProgress.Controls.Add(Me.lblProgress, 0, 0)
        Me.pnlProgress.Location = New System.Drawing.Point(78, 509)
        Me.pnlProgress.Name = "pnlProgress"
        Me.pnlProgress.RowCount = 2
        Me.pnlProgress.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.pnlProgress.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlProgress.Size = New System.Drawing.Size(806, 44)
        Me.pnlProgress.TabIndex = 4
        Me.pnlProgress.Visible = False
        '
        'Label9
        '
        Me.Label9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.Location = New System.Drawing.Point(573, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(184, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Please stand by..."
        '
        'lblProgress
        '
        Me.lblProgress.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProgress.Location = New System.Drawing.Point(3, 0)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(564, 13)
        Me.lblProgress.TabIndex = 0
        Me.lblProgress.Text = "Initializing..."
        '
        'frmDownload
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(1048, 558)
        Me.Controls.Add(Me.pnlProgress)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.tvParameter)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.pnlResults)
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(464, 376)
        Me.Name = "frmDownload"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Download Data"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.TableLayoutZoom.ResumeLayout(False)
        Me.TableLayoutZoom.PerformLayout()
        CType(Me.picPanLt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPanUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPanDn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trkZoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPanRt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuMap.ResumeLayout(False)
        Me.tabSelect.ResumeLayout(False)
        Me.TabPageSetup.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.TabPageNetworks.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.mnuSelect.ResumeLayout(False)
        Me.TabPageNCDC.ResumeLayout(False)
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TabPageStations.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.TabPageParameters.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.TabPageSeries.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.pnlResults.ResumeLayout(False)
        Me.pnlResults.PerformLayout()
        Me.pnlProgress.ResumeLayout(False)
        Me.pnlProgress.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
