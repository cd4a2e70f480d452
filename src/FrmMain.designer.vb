Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.txtJobNum = New System.Windows.Forms.TextBox()
        Me.lblJobNum = New System.Windows.Forms.Label()
        Me.btnSendToPrinter = New System.Windows.Forms.Button()
        Me.cmsMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuBarcode = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTags = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSep3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblStationName = New System.Windows.Forms.Label()
        Me.btnSearchReset = New System.Windows.Forms.Button()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.btnMenu = New System.Windows.Forms.Button()
        Me.gcTags = New DevExpress.XtraGrid.GridControl()
        Me.DsComponentMstr = New DorreLio.Printer.dsComponentMstr()
        Me.gvTags = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.col_Id = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colJobNbr = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colJobName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colStyleDesc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colColorCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colColorDesc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAssembly = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colQty = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCabinet = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCabinetHeight = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCabinetWidth = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPrintedOff = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colScanSuccess = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colErrorPrint = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ComponentMstrBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.lblScannerStatus = New System.Windows.Forms.Label()
        Me.lblPrinterStatus = New System.Windows.Forms.Label()
        Me.lblCoreStatus = New System.Windows.Forms.Label()
        Me.picDorreLio = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.tabMain = New DevExpress.XtraTab.XtraTabControl()
        Me.tabPrint = New DevExpress.XtraTab.XtraTabPage()
        Me.btnSelectAll = New System.Windows.Forms.Button()
        Me.tabVisibility = New DevExpress.XtraTab.XtraTabPage()
        Me.lblTagCount = New System.Windows.Forms.Label()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.gcVisibTags = New DevExpress.XtraGrid.GridControl()
        Me.DsTagDataBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsTagData = New DorreLio.Printer.dsTagData()
        Me.gvVisibTags = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComponent = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHeight = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colWidth = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cmsMenu.SuspendLayout()
        CType(Me.gcTags, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsComponentMstr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvTags, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComponentMstrBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDorreLio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMain.SuspendLayout()
        Me.tabPrint.SuspendLayout()
        Me.tabVisibility.SuspendLayout()
        CType(Me.gcVisibTags, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsTagDataBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsTagData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvVisibTags, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtJobNum
        '
        Me.txtJobNum.Font = New System.Drawing.Font("Tahoma", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJobNum.Location = New System.Drawing.Point(134, 23)
        Me.txtJobNum.MaxLength = 20
        Me.txtJobNum.Name = "txtJobNum"
        Me.txtJobNum.Size = New System.Drawing.Size(312, 40)
        Me.txtJobNum.TabIndex = 14
        '
        'lblJobNum
        '
        Me.lblJobNum.AutoSize = True
        Me.lblJobNum.Font = New System.Drawing.Font("Tahoma", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJobNum.Location = New System.Drawing.Point(34, 26)
        Me.lblJobNum.Name = "lblJobNum"
        Me.lblJobNum.Size = New System.Drawing.Size(94, 33)
        Me.lblJobNum.TabIndex = 13
        Me.lblJobNum.Text = "Order#"
        '
        'btnSendToPrinter
        '
        Me.btnSendToPrinter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSendToPrinter.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnSendToPrinter.Enabled = False
        Me.btnSendToPrinter.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSendToPrinter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSendToPrinter.Location = New System.Drawing.Point(599, 687)
        Me.btnSendToPrinter.Name = "btnSendToPrinter"
        Me.btnSendToPrinter.Size = New System.Drawing.Size(164, 73)
        Me.btnSendToPrinter.TabIndex = 107
        Me.btnSendToPrinter.Text = "Print"
        Me.btnSendToPrinter.UseVisualStyleBackColor = False
        '
        'cmsMenu
        '
        Me.cmsMenu.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmsMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cmsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions, Me.mnuSep1, Me.mnuBarcode, Me.mnuSep2, Me.mnuTags, Me.mnuSep3, Me.mnuExit})
        Me.cmsMenu.Name = "cmsMenu"
        Me.cmsMenu.Size = New System.Drawing.Size(256, 158)
        '
        'mnuOptions
        '
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(255, 34)
        Me.mnuOptions.Text = "Options"
        '
        'mnuSep1
        '
        Me.mnuSep1.Name = "mnuSep1"
        Me.mnuSep1.Size = New System.Drawing.Size(252, 6)
        '
        'mnuBarcode
        '
        Me.mnuBarcode.Name = "mnuBarcode"
        Me.mnuBarcode.Size = New System.Drawing.Size(255, 34)
        Me.mnuBarcode.Text = "Barcode Entry"
        '
        'mnuSep2
        '
        Me.mnuSep2.Name = "mnuSep2"
        Me.mnuSep2.Size = New System.Drawing.Size(252, 6)
        '
        'mnuTags
        '
        Me.mnuTags.Name = "mnuTags"
        Me.mnuTags.Size = New System.Drawing.Size(255, 34)
        Me.mnuTags.Text = "Tag Totals"
        '
        'mnuSep3
        '
        Me.mnuSep3.Name = "mnuSep3"
        Me.mnuSep3.Size = New System.Drawing.Size(252, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(255, 34)
        Me.mnuExit.Text = "Close App"
        '
        'lblStationName
        '
        Me.lblStationName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStationName.BackColor = System.Drawing.SystemColors.Control
        Me.lblStationName.Font = New System.Drawing.Font("Tahoma", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStationName.Location = New System.Drawing.Point(214, 9)
        Me.lblStationName.Name = "lblStationName"
        Me.lblStationName.Size = New System.Drawing.Size(539, 55)
        Me.lblStationName.TabIndex = 116
        Me.lblStationName.Tag = ""
        Me.lblStationName.Text = "STATION NAME"
        Me.lblStationName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnSearchReset
        '
        Me.btnSearchReset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearchReset.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnSearchReset.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearchReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSearchReset.Location = New System.Drawing.Point(547, 8)
        Me.btnSearchReset.Name = "btnSearchReset"
        Me.btnSearchReset.Size = New System.Drawing.Size(173, 73)
        Me.btnSearchReset.TabIndex = 152
        Me.btnSearchReset.Text = "Reset"
        Me.btnSearchReset.UseVisualStyleBackColor = False
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.HeaderText = "_DEL"
        Me.DataGridViewImageColumn1.Image = My.Resources.Resources.cancel_32x32
        Me.DataGridViewImageColumn1.MinimumWidth = 6
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.Width = 138
        '
        'btnMenu
        '
        Me.btnMenu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMenu.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnMenu.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenu.Image = CType(resources.GetObject("btnMenu.Image"), System.Drawing.Image)
        Me.btnMenu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMenu.Location = New System.Drawing.Point(778, 687)
        Me.btnMenu.Name = "btnMenu"
        Me.btnMenu.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.btnMenu.Size = New System.Drawing.Size(164, 73)
        Me.btnMenu.TabIndex = 111
        Me.btnMenu.Text = "Menu"
        Me.btnMenu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMenu.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMenu.UseVisualStyleBackColor = False
        '
        'gcTags
        '
        Me.gcTags.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcTags.DataMember = "tblComponentMstr"
        Me.gcTags.DataSource = Me.DsComponentMstr
        Me.gcTags.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gcTags.Location = New System.Drawing.Point(5, 87)
        Me.gcTags.MainView = Me.gvTags
        Me.gcTags.Name = "gcTags"
        Me.gcTags.Size = New System.Drawing.Size(933, 457)
        Me.gcTags.TabIndex = 153
        Me.gcTags.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvTags})
        '
        'DsComponentMstr
        '
        Me.DsComponentMstr.DataSetName = "dsComponentMstr"
        Me.DsComponentMstr.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'gvTags
        '
        Me.gvTags.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvTags.Appearance.HeaderPanel.Options.UseFont = True
        Me.gvTags.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.col_Id, Me.colJobNbr, Me.colJobName, Me.GridColumn1, Me.colStyleDesc, Me.colColorCode, Me.colColorDesc, Me.GridColumn2, Me.GridColumn3, Me.colAssembly, Me.GridColumn4, Me.colQty, Me.colCabinet, Me.colCabinetHeight, Me.colCabinetWidth, Me.GridColumn5, Me.colPrintedOff, Me.colScanSuccess, Me.colErrorPrint})
        Me.gvTags.GridControl = Me.gcTags
        Me.gvTags.Name = "gvTags"
        Me.gvTags.OptionsBehavior.Editable = False
        Me.gvTags.OptionsFind.FindPanelLocation = DevExpress.XtraGrid.Views.Grid.GridFindPanelLocation.GroupPanel
        Me.gvTags.OptionsMenu.EnableFooterMenu = False
        Me.gvTags.OptionsMenu.EnableGroupPanelMenu = False
        Me.gvTags.OptionsSelection.MultiSelect = True
        Me.gvTags.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CheckBoxRowSelect
        Me.gvTags.OptionsView.ColumnAutoWidth = False
        Me.gvTags.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[True]
        Me.gvTags.OptionsView.ShowGroupPanel = False
        Me.gvTags.RowHeight = 30
        '
        'col_Id
        '
        Me.col_Id.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.col_Id.AppearanceCell.Options.UseFont = True
        Me.col_Id.FieldName = "_Id"
        Me.col_Id.Name = "col_Id"
        '
        'colJobNbr
        '
        Me.colJobNbr.Caption = " Job#"
        Me.colJobNbr.FieldName = "JobNbr"
        Me.colJobNbr.Name = "colJobNbr"
        Me.colJobNbr.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        '
        'colJobName
        '
        Me.colJobName.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.colJobName.AppearanceCell.Options.UseFont = True
        Me.colJobName.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.colJobName.AppearanceHeader.Options.UseFont = True
        Me.colJobName.Caption = "Order #"
        Me.colJobName.FieldName = "JobName"
        Me.colJobName.Name = "colJobName"
        Me.colJobName.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colJobName.Visible = True
        Me.colJobName.VisibleIndex = 1
        Me.colJobName.Width = 229
        '
        'GridColumn1
        '
        Me.GridColumn1.FieldName = "Style"
        Me.GridColumn1.Name = "GridColumn1"
        '
        'colStyleDesc
        '
        Me.colStyleDesc.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.colStyleDesc.AppearanceCell.Options.UseFont = True
        Me.colStyleDesc.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.colStyleDesc.AppearanceHeader.Options.UseFont = True
        Me.colStyleDesc.Caption = "Style"
        Me.colStyleDesc.FieldName = "StyleDesc"
        Me.colStyleDesc.Name = "colStyleDesc"
        Me.colStyleDesc.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colStyleDesc.Visible = True
        Me.colStyleDesc.VisibleIndex = 2
        Me.colStyleDesc.Width = 84
        '
        'colColorCode
        '
        Me.colColorCode.FieldName = "ColorCode"
        Me.colColorCode.Name = "colColorCode"
        '
        'colColorDesc
        '
        Me.colColorDesc.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.colColorDesc.AppearanceCell.Options.UseFont = True
        Me.colColorDesc.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.colColorDesc.AppearanceHeader.Options.UseFont = True
        Me.colColorDesc.Caption = "Color"
        Me.colColorDesc.FieldName = "ColorDesc"
        Me.colColorDesc.Name = "colColorDesc"
        Me.colColorDesc.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colColorDesc.Visible = True
        Me.colColorDesc.VisibleIndex = 3
        Me.colColorDesc.Width = 78
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridColumn2.AppearanceCell.Options.UseFont = True
        Me.GridColumn2.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridColumn2.AppearanceHeader.Options.UseFont = True
        Me.GridColumn2.Caption = "Height"
        Me.GridColumn2.FieldName = "Height"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        '
        'GridColumn3
        '
        Me.GridColumn3.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridColumn3.AppearanceCell.Options.UseFont = True
        Me.GridColumn3.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridColumn3.AppearanceHeader.Options.UseFont = True
        Me.GridColumn3.Caption = "Width"
        Me.GridColumn3.FieldName = "Width"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        '
        'colAssembly
        '
        Me.colAssembly.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.colAssembly.AppearanceCell.Options.UseFont = True
        Me.colAssembly.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.colAssembly.AppearanceHeader.Options.UseFont = True
        Me.colAssembly.Caption = "Assembly"
        Me.colAssembly.FieldName = "_Assembly"
        Me.colAssembly.Name = "colAssembly"
        Me.colAssembly.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colAssembly.Visible = True
        Me.colAssembly.VisibleIndex = 4
        Me.colAssembly.Width = 89
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridColumn4.AppearanceCell.Options.UseFont = True
        Me.GridColumn4.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridColumn4.AppearanceHeader.Options.UseFont = True
        Me.GridColumn4.Caption = "Location"
        Me.GridColumn4.FieldName = "Component"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 5
        Me.GridColumn4.Width = 107
        '
        'colQty
        '
        Me.colQty.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.colQty.AppearanceCell.Options.UseFont = True
        Me.colQty.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.colQty.AppearanceHeader.Options.UseFont = True
        Me.colQty.Caption = "Qty"
        Me.colQty.FieldName = "Qty"
        Me.colQty.Name = "colQty"
        Me.colQty.Width = 62
        '
        'colCabinet
        '
        Me.colCabinet.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.colCabinet.AppearanceCell.Options.UseFont = True
        Me.colCabinet.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.colCabinet.AppearanceHeader.Options.UseFont = True
        Me.colCabinet.Caption = "Cab#"
        Me.colCabinet.FieldName = "Cabinet"
        Me.colCabinet.Name = "colCabinet"
        '
        'colCabinetHeight
        '
        Me.colCabinetHeight.FieldName = "Height"
        Me.colCabinetHeight.Name = "colCabinetHeight"
        '
        'colCabinetWidth
        '
        Me.colCabinetWidth.FieldName = "CabinetWidth"
        Me.colCabinetWidth.Name = "colCabinetWidth"
        '
        'GridColumn5
        '
        Me.GridColumn5.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridColumn5.AppearanceCell.Options.UseFont = True
        Me.GridColumn5.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridColumn5.AppearanceHeader.Options.UseFont = True
        Me.GridColumn5.Caption = "Barcode Data"
        Me.GridColumn5.FieldName = "Type"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 6
        Me.GridColumn5.Width = 180
        '
        'colPrintedOff
        '
        Me.colPrintedOff.Caption = "Printed Off"
        Me.colPrintedOff.FieldName = "PrintedOff"
        Me.colPrintedOff.Name = "colPrintedOff"
        '
        'colScanSuccess
        '
        Me.colScanSuccess.Caption = "Scan Success"
        Me.colScanSuccess.FieldName = "ScanSuccess"
        Me.colScanSuccess.Name = "colScanSuccess"
        '
        'colErrorPrint
        '
        Me.colErrorPrint.Caption = "Error Print"
        Me.colErrorPrint.FieldName = "ErrorPrint"
        Me.colErrorPrint.Name = "colErrorPrint"
        '
        'ComponentMstrBindingSource
        '
        Me.ComponentMstrBindingSource.DataMember = "tblComponentMstr"
        Me.ComponentMstrBindingSource.DataSource = Me.DsComponentMstr
        '
        'lblScannerStatus
        '
        Me.lblScannerStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblScannerStatus.BackColor = System.Drawing.Color.Red
        Me.lblScannerStatus.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScannerStatus.Location = New System.Drawing.Point(369, 700)
        Me.lblScannerStatus.Name = "lblScannerStatus"
        Me.lblScannerStatus.Size = New System.Drawing.Size(138, 50)
        Me.lblScannerStatus.TabIndex = 156
        Me.lblScannerStatus.Tag = "Scanner: {0}"
        Me.lblScannerStatus.Text = "Scanner"
        Me.lblScannerStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblScannerStatus.Visible = False
        '
        'lblPrinterStatus
        '
        Me.lblPrinterStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPrinterStatus.BackColor = System.Drawing.Color.Red
        Me.lblPrinterStatus.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrinterStatus.Location = New System.Drawing.Point(192, 700)
        Me.lblPrinterStatus.Name = "lblPrinterStatus"
        Me.lblPrinterStatus.Size = New System.Drawing.Size(158, 50)
        Me.lblPrinterStatus.TabIndex = 154
        Me.lblPrinterStatus.Tag = "btnPrinter"
        Me.lblPrinterStatus.Text = "Print2Printer"
        Me.lblPrinterStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCoreStatus
        '
        Me.lblCoreStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCoreStatus.BackColor = System.Drawing.Color.Red
        Me.lblCoreStatus.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCoreStatus.Location = New System.Drawing.Point(36, 700)
        Me.lblCoreStatus.Name = "lblCoreStatus"
        Me.lblCoreStatus.Size = New System.Drawing.Size(138, 50)
        Me.lblCoreStatus.TabIndex = 155
        Me.lblCoreStatus.Tag = "Core: {0}"
        Me.lblCoreStatus.Text = "Core"
        Me.lblCoreStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picDorreLio
        '
        Me.picDorreLio.BackColor = System.Drawing.SystemColors.ControlText
        Me.picDorreLio.Image = My.Resources.Resources.LORVOTOR_Logo_White_Horz
        Me.picDorreLio.Location = New System.Drawing.Point(3, 4)
        Me.picDorreLio.Name = "picDorreLio"
        Me.picDorreLio.Size = New System.Drawing.Size(205, 89)
        Me.picDorreLio.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picDorreLio.TabIndex = 158
        Me.picDorreLio.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Image = My.Resources.Resources.Apex_Logo_11_30_17_cmyk_MASTER
        Me.PictureBox2.Location = New System.Drawing.Point(759, 4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(205, 89)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 157
        Me.PictureBox2.TabStop = False
        '
        'tabMain
        '
        Me.tabMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabMain.AppearancePage.Header.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMain.AppearancePage.Header.Options.UseFont = True
        Me.tabMain.Location = New System.Drawing.Point(12, 99)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedTabPage = Me.tabPrint
        Me.tabMain.Size = New System.Drawing.Size(943, 582)
        Me.tabMain.TabIndex = 159
        Me.tabMain.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabPrint, Me.tabVisibility})
        '
        'tabPrint
        '
        Me.tabPrint.Controls.Add(Me.btnSelectAll)
        Me.tabPrint.Controls.Add(Me.txtJobNum)
        Me.tabPrint.Controls.Add(Me.lblJobNum)
        Me.tabPrint.Controls.Add(Me.btnSearchReset)
        Me.tabPrint.Controls.Add(Me.gcTags)
        Me.tabPrint.Name = "tabPrint"
        Me.tabPrint.Size = New System.Drawing.Size(941, 547)
        Me.tabPrint.Text = "Print Tags"
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelectAll.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnSelectAll.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelectAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelectAll.Location = New System.Drawing.Point(756, 8)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(173, 73)
        Me.btnSelectAll.TabIndex = 154
        Me.btnSelectAll.Text = "Select All"
        Me.btnSelectAll.UseVisualStyleBackColor = False
        '
        'tabVisibility
        '
        Me.tabVisibility.Controls.Add(Me.lblTagCount)
        Me.tabVisibility.Controls.Add(Me.btnClear)
        Me.tabVisibility.Controls.Add(Me.gcVisibTags)
        Me.tabVisibility.Name = "tabVisibility"
        Me.tabVisibility.Size = New System.Drawing.Size(941, 547)
        Me.tabVisibility.Text = "Visibility"
        '
        'lblTagCount
        '
        Me.lblTagCount.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTagCount.BackColor = System.Drawing.SystemColors.Control
        Me.lblTagCount.Font = New System.Drawing.Font("Tahoma", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTagCount.Location = New System.Drawing.Point(67, 30)
        Me.lblTagCount.Name = "lblTagCount"
        Me.lblTagCount.Size = New System.Drawing.Size(368, 51)
        Me.lblTagCount.TabIndex = 157
        Me.lblTagCount.Tag = "Tag Count: {0}"
        Me.lblTagCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnClear.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.Location = New System.Drawing.Point(746, 19)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(173, 73)
        Me.btnClear.TabIndex = 156
        Me.btnClear.Text = "Clear"
        Me.btnClear.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClear.UseVisualStyleBackColor = False
        '
        'gcVisibTags
        '
        Me.gcVisibTags.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcVisibTags.DataMember = "tbl_TagData"
        Me.gcVisibTags.DataSource = Me.DsTagDataBindingSource
        Me.gcVisibTags.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gcVisibTags.Location = New System.Drawing.Point(3, 108)
        Me.gcVisibTags.MainView = Me.gvVisibTags
        Me.gcVisibTags.Name = "gcVisibTags"
        Me.gcVisibTags.Size = New System.Drawing.Size(1170, 573)
        Me.gcVisibTags.TabIndex = 155
        Me.gcVisibTags.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvVisibTags})
        '
        'DsTagDataBindingSource
        '
        Me.DsTagDataBindingSource.DataSource = Me.DsTagData
        Me.DsTagDataBindingSource.Position = 0
        '
        'DsTagData
        '
        Me.DsTagData.DataSetName = "dsTagData"
        Me.DsTagData.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'gvVisibTags
        '
        Me.gvVisibTags.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvVisibTags.Appearance.HeaderPanel.Options.UseFont = True
        Me.gvVisibTags.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn6, Me.GridColumn7, Me.GridColumn8, Me.colComponent, Me.colType, Me.colHeight, Me.colWidth})
        Me.gvVisibTags.GridControl = Me.gcVisibTags
        Me.gvVisibTags.HorzScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Always
        Me.gvVisibTags.Name = "gvVisibTags"
        Me.gvVisibTags.OptionsBehavior.Editable = False
        Me.gvVisibTags.OptionsFind.FindPanelLocation = DevExpress.XtraGrid.Views.Grid.GridFindPanelLocation.GroupPanel
        Me.gvVisibTags.OptionsMenu.EnableFooterMenu = False
        Me.gvVisibTags.OptionsMenu.EnableGroupPanelMenu = False
        Me.gvVisibTags.OptionsView.ColumnAutoWidth = False
        Me.gvVisibTags.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[True]
        Me.gvVisibTags.OptionsView.ShowGroupPanel = False
        '
        'GridColumn6
        '
        Me.GridColumn6.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridColumn6.AppearanceCell.Options.UseFont = True
        Me.GridColumn6.FieldName = "_Id"
        Me.GridColumn6.Name = "GridColumn6"
        '
        'GridColumn7
        '
        Me.GridColumn7.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn7.AppearanceCell.Options.UseFont = True
        Me.GridColumn7.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn7.AppearanceHeader.Options.UseFont = True
        Me.GridColumn7.Caption = "Order #"
        Me.GridColumn7.FieldName = "JobNbr"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 0
        Me.GridColumn7.Width = 145
        '
        'GridColumn8
        '
        Me.GridColumn8.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn8.AppearanceCell.Options.UseFont = True
        Me.GridColumn8.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn8.AppearanceHeader.Options.UseFont = True
        Me.GridColumn8.Caption = "Assembly"
        Me.GridColumn8.FieldName = "_Assembly"
        Me.GridColumn8.MinWidth = 19
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 1
        Me.GridColumn8.Width = 115
        '
        'colComponent
        '
        Me.colComponent.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colComponent.AppearanceCell.Options.UseFont = True
        Me.colComponent.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colComponent.AppearanceHeader.Options.UseFont = True
        Me.colComponent.Caption = "Location"
        Me.colComponent.FieldName = "Component"
        Me.colComponent.MinWidth = 19
        Me.colComponent.Name = "colComponent"
        Me.colComponent.Visible = True
        Me.colComponent.VisibleIndex = 2
        Me.colComponent.Width = 137
        '
        'colType
        '
        Me.colType.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colType.AppearanceCell.Options.UseFont = True
        Me.colType.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colType.AppearanceHeader.Options.UseFont = True
        Me.colType.Caption = "Barcode Data"
        Me.colType.FieldName = "Type"
        Me.colType.Name = "colType"
        Me.colType.Visible = True
        Me.colType.VisibleIndex = 3
        Me.colType.Width = 162
        '
        'colHeight
        '
        Me.colHeight.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colHeight.AppearanceCell.Options.UseFont = True
        Me.colHeight.AppearanceCell.Options.UseTextOptions = True
        Me.colHeight.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.colHeight.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colHeight.AppearanceHeader.Options.UseFont = True
        Me.colHeight.Caption = "Height"
        Me.colHeight.FieldName = "Height"
        Me.colHeight.Name = "colHeight"
        Me.colHeight.Visible = True
        Me.colHeight.VisibleIndex = 4
        Me.colHeight.Width = 145
        '
        'colWidth
        '
        Me.colWidth.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colWidth.AppearanceCell.Options.UseFont = True
        Me.colWidth.AppearanceCell.Options.UseTextOptions = True
        Me.colWidth.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.colWidth.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colWidth.AppearanceHeader.Options.UseFont = True
        Me.colWidth.Caption = "Width"
        Me.colWidth.FieldName = "Width"
        Me.colWidth.Name = "colWidth"
        Me.colWidth.Visible = True
        Me.colWidth.VisibleIndex = 5
        Me.colWidth.Width = 170
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(967, 771)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.picDorreLio)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.lblScannerStatus)
        Me.Controls.Add(Me.lblPrinterStatus)
        Me.Controls.Add(Me.lblCoreStatus)
        Me.Controls.Add(Me.lblStationName)
        Me.Controls.Add(Me.btnMenu)
        Me.Controls.Add(Me.btnSendToPrinter)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmMain"
        Me.Text = "Label Printing"
        Me.cmsMenu.ResumeLayout(False)
        CType(Me.gcTags, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsComponentMstr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvTags, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComponentMstrBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDorreLio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMain.ResumeLayout(False)
        Me.tabPrint.ResumeLayout(False)
        Me.tabPrint.PerformLayout()
        Me.tabVisibility.ResumeLayout(False)
        CType(Me.gcVisibTags, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsTagDataBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsTagData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvVisibTags, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
