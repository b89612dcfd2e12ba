Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.panelEmailTop = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblDesc = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btn_Dot = New System.Windows.Forms.Button()
        Me.btn_0 = New System.Windows.Forms.Button()
        Me.btn_3 = New System.Windows.Forms.Button()
        Me.btn_2 = New System.Windows.Forms.Button()
        Me.btn_1 = New System.Windows.Forms.Button()
        Me.btn_6 = New System.Windows.Forms.Button()
        Me.btn_5 = New System.Windows.Forms.Button()
        Me.btn_4 = New System.Windows.Forms.Button()
        Me.btn_9 = New System.Windows.Forms.Button()
        Me.btn_8 = New System.Windows.Forms.Button()
        Me.btn_7 = New System.Windows.Forms.Button()
        Me.txtAmountEntered = New System.Windows.Forms.TextBox()
        Me.txtChange = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtDiscount = New System.Windows.Forms.TextBox()
        Me.lblCartEmpty = New System.Windows.Forms.Label()
        Me.dgCart = New System.Windows.Forms.DataGridView()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.pnlExtraButtons = New System.Windows.Forms.Panel()
        Me.lblNoRecentOrders = New System.Windows.Forms.Label()
        Me.dgRecentOrders = New System.Windows.Forms.DataGridView()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.btnSelectTable = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FILEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GeneralToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddProductsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditProductToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.AddStaffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditStaffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.AddCustomerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditCustomerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReprintOrderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.SetupHomepageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TillReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InvoiceLayoutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.POSOptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.CreateBarcodesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.UpdatePOSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActivateSoftwareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackupDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblLoginName = New System.Windows.Forms.Label()
        Me.lnkCustomerStatement = New System.Windows.Forms.LinkLabel()
        Me.btnMyCustomer = New System.Windows.Forms.Button()
        Me.btn_pro_35 = New System.Windows.Forms.Button()
        Me.btn_pro_30 = New System.Windows.Forms.Button()
        Me.btn_pro_25 = New System.Windows.Forms.Button()
        Me.btn_pro_20 = New System.Windows.Forms.Button()
        Me.btn_pro_15 = New System.Windows.Forms.Button()
        Me.btn_pro_10 = New System.Windows.Forms.Button()
        Me.btn_pro_5 = New System.Windows.Forms.Button()
        Me.btn_pro_34 = New System.Windows.Forms.Button()
        Me.btn_pro_33 = New System.Windows.Forms.Button()
        Me.btn_pro_32 = New System.Windows.Forms.Button()
        Me.btn_pro_31 = New System.Windows.Forms.Button()
        Me.btn_pro_29 = New System.Windows.Forms.Button()
        Me.btn_pro_28 = New System.Windows.Forms.Button()
        Me.btn_pro_27 = New System.Windows.Forms.Button()
        Me.btn_pro_26 = New System.Windows.Forms.Button()
        Me.btn_pro_24 = New System.Windows.Forms.Button()
        Me.btn_pro_23 = New System.Windows.Forms.Button()
        Me.btn_pro_22 = New System.Windows.Forms.Button()
        Me.btn_pro_21 = New System.Windows.Forms.Button()
        Me.btn_pro_19 = New System.Windows.Forms.Button()
        Me.btn_pro_18 = New System.Windows.Forms.Button()
        Me.btn_pro_17 = New System.Windows.Forms.Button()
        Me.btn_pro_16 = New System.Windows.Forms.Button()
        Me.btn_pro_14 = New System.Windows.Forms.Button()
        Me.btn_pro_13 = New System.Windows.Forms.Button()
        Me.btn_pro_12 = New System.Windows.Forms.Button()
        Me.btn_pro_11 = New System.Windows.Forms.Button()
        Me.btn_pro_9 = New System.Windows.Forms.Button()
        Me.btn_pro_8 = New System.Windows.Forms.Button()
        Me.btn_pro_7 = New System.Windows.Forms.Button()
        Me.btn_pro_6 = New System.Windows.Forms.Button()
        Me.btn_pro_4 = New System.Windows.Forms.Button()
        Me.btn_pro_3 = New System.Windows.Forms.Button()
        Me.btn_pro_2 = New System.Windows.Forms.Button()
        Me.btn_pro_1 = New System.Windows.Forms.Button()
        Me.btn_cat_2 = New System.Windows.Forms.Button()
        Me.btn_cat_6 = New System.Windows.Forms.Button()
        Me.btn_cat_4 = New System.Windows.Forms.Button()
        Me.btn_cat_5 = New System.Windows.Forms.Button()
        Me.btn_cat_3 = New System.Windows.Forms.Button()
        Me.btn_cat_1 = New System.Windows.Forms.Button()
        Me.btnEditItem = New System.Windows.Forms.Button()
        Me.btn_up = New System.Windows.Forms.Button()
        Me.btnFirstPage = New System.Windows.Forms.Button()
        Me.btnNextPage = New System.Windows.Forms.Button()
        Me.btn_down = New System.Windows.Forms.Button()
        Me.btnDelivery = New System.Windows.Forms.Button()
        Me.btnFloorMap = New System.Windows.Forms.Button()
        Me.btnClearSale = New System.Windows.Forms.Button()
        Me.btnAddDiscount = New System.Windows.Forms.Button()
        Me.btnCash = New System.Windows.Forms.Button()
        Me.btnAccount = New System.Windows.Forms.Button()
        Me.btnEftpos = New System.Windows.Forms.Button()
        Me.panelEmailTop.SuspendLayout()
        CType(Me.dgCart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlExtraButtons.SuspendLayout()
        CType(Me.dgRecentOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelEmailTop
        '
        Me.panelEmailTop.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.panelEmailTop.Controls.Add(Me.Label17)
        Me.panelEmailTop.Controls.Add(Me.Label16)
        Me.panelEmailTop.Controls.Add(Me.Label15)
        Me.panelEmailTop.Controls.Add(Me.Label14)
        Me.panelEmailTop.Controls.Add(Me.Label13)
        Me.panelEmailTop.Controls.Add(Me.Label12)
        Me.panelEmailTop.Controls.Add(Me.Label11)
        Me.panelEmailTop.Controls.Add(Me.lblDesc)
        Me.panelEmailTop.Controls.Add(Me.Label10)
        Me.panelEmailTop.Location = New System.Drawing.Point(721, 75)
        Me.panelEmailTop.Name = "panelEmailTop"
        Me.panelEmailTop.Size = New System.Drawing.Size(279, 26)
        Me.panelEmailTop.TabIndex = 678
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(831, 10)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(11, 17)
        Me.Label17.TabIndex = 190
        Me.Label17.Text = "|"
        Me.Label17.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(791, 9)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(11, 17)
        Me.Label16.TabIndex = 189
        Me.Label16.Text = "|"
        Me.Label16.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(206, 1)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(37, 17)
        Me.Label15.TabIndex = 188
        Me.Label15.Text = "Total"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(177, 1)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(28, 17)
        Me.Label14.TabIndex = 187
        Me.Label14.Text = "Qty"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(808, 10)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(86, 17)
        Me.Label13.TabIndex = 186
        Me.Label13.Text = "Sell (inc. GST)"
        Me.Label13.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(807, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(39, 17)
        Me.Label12.TabIndex = 185
        Me.Label12.Text = "Stock"
        Me.Label12.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(831, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(42, 17)
        Me.Label11.TabIndex = 184
        Me.Label11.Text = "Line 1"
        Me.Label11.Visible = False
        '
        'lblDesc
        '
        Me.lblDesc.AutoSize = True
        Me.lblDesc.BackColor = System.Drawing.Color.Transparent
        Me.lblDesc.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDesc.ForeColor = System.Drawing.Color.White
        Me.lblDesc.Location = New System.Drawing.Point(4, 1)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(74, 17)
        Me.lblDesc.TabIndex = 183
        Me.lblDesc.Text = "Description"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(808, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 17)
        Me.Label10.TabIndex = 175
        Me.Label10.Text = "Picture"
        Me.Label10.Visible = False
        '
        'btn_Dot
        '
        Me.btn_Dot.BackColor = System.Drawing.Color.DimGray
        Me.btn_Dot.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_Dot.FlatAppearance.BorderSize = 0
        Me.btn_Dot.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Dot.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Dot.ForeColor = System.Drawing.Color.White
        Me.btn_Dot.Location = New System.Drawing.Point(148, 130)
        Me.btn_Dot.Name = "btn_Dot"
        Me.btn_Dot.Size = New System.Drawing.Size(72, 42)
        Me.btn_Dot.TabIndex = 698
        Me.btn_Dot.Text = "."
        Me.btn_Dot.UseVisualStyleBackColor = False
        '
        'btn_0
        '
        Me.btn_0.BackColor = System.Drawing.Color.DimGray
        Me.btn_0.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_0.FlatAppearance.BorderSize = 0
        Me.btn_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_0.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_0.ForeColor = System.Drawing.Color.White
        Me.btn_0.Location = New System.Drawing.Point(75, 130)
        Me.btn_0.Name = "btn_0"
        Me.btn_0.Size = New System.Drawing.Size(72, 42)
        Me.btn_0.TabIndex = 697
        Me.btn_0.Text = "0"
        Me.btn_0.UseVisualStyleBackColor = False
        '
        'btn_3
        '
        Me.btn_3.BackColor = System.Drawing.Color.DimGray
        Me.btn_3.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_3.FlatAppearance.BorderSize = 0
        Me.btn_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_3.ForeColor = System.Drawing.Color.White
        Me.btn_3.Location = New System.Drawing.Point(148, 87)
        Me.btn_3.Name = "btn_3"
        Me.btn_3.Size = New System.Drawing.Size(72, 42)
        Me.btn_3.TabIndex = 696
        Me.btn_3.Text = "3"
        Me.btn_3.UseVisualStyleBackColor = False
        '
        'btn_2
        '
        Me.btn_2.BackColor = System.Drawing.Color.DimGray
        Me.btn_2.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_2.FlatAppearance.BorderSize = 0
        Me.btn_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_2.ForeColor = System.Drawing.Color.White
        Me.btn_2.Location = New System.Drawing.Point(75, 87)
        Me.btn_2.Name = "btn_2"
        Me.btn_2.Size = New System.Drawing.Size(72, 42)
        Me.btn_2.TabIndex = 695
        Me.btn_2.Text = "2"
        Me.btn_2.UseVisualStyleBackColor = False
        '
        'btn_1
        '
        Me.btn_1.BackColor = System.Drawing.Color.DimGray
        Me.btn_1.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_1.FlatAppearance.BorderSize = 0
        Me.btn_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_1.ForeColor = System.Drawing.Color.White
        Me.btn_1.Location = New System.Drawing.Point(2, 87)
        Me.btn_1.Name = "btn_1"
        Me.btn_1.Size = New System.Drawing.Size(72, 42)
        Me.btn_1.TabIndex = 694
        Me.btn_1.Text = "1"
        Me.btn_1.UseVisualStyleBackColor = False
        '
        'btn_6
        '
        Me.btn_6.BackColor = System.Drawing.Color.DimGray
        Me.btn_6.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_6.FlatAppearance.BorderSize = 0
        Me.btn_6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_6.ForeColor = System.Drawing.Color.White
        Me.btn_6.Location = New System.Drawing.Point(148, 44)
        Me.btn_6.Name = "btn_6"
        Me.btn_6.Size = New System.Drawing.Size(72, 42)
        Me.btn_6.TabIndex = 693
        Me.btn_6.Text = "6"
        Me.btn_6.UseVisualStyleBackColor = False
        '
        'btn_5
        '
        Me.btn_5.BackColor = System.Drawing.Color.DimGray
        Me.btn_5.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_5.FlatAppearance.BorderSize = 0
        Me.btn_5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_5.ForeColor = System.Drawing.Color.White
        Me.btn_5.Location = New System.Drawing.Point(75, 44)
        Me.btn_5.Name = "btn_5"
        Me.btn_5.Size = New System.Drawing.Size(72, 42)
        Me.btn_5.TabIndex = 692
        Me.btn_5.Text = "5"
        Me.btn_5.UseVisualStyleBackColor = False
        '
        'btn_4
        '
        Me.btn_4.BackColor = System.Drawing.Color.DimGray
        Me.btn_4.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_4.FlatAppearance.BorderSize = 0
        Me.btn_4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_4.ForeColor = System.Drawing.Color.White
        Me.btn_4.Location = New System.Drawing.Point(2, 44)
        Me.btn_4.Name = "btn_4"
        Me.btn_4.Size = New System.Drawing.Size(72, 42)
        Me.btn_4.TabIndex = 691
        Me.btn_4.Text = "4"
        Me.btn_4.UseVisualStyleBackColor = False
        '
        'btn_9
        '
        Me.btn_9.BackColor = System.Drawing.Color.DimGray
        Me.btn_9.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_9.FlatAppearance.BorderSize = 0
        Me.btn_9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_9.ForeColor = System.Drawing.Color.White
        Me.btn_9.Location = New System.Drawing.Point(148, 1)
        Me.btn_9.Name = "btn_9"
        Me.btn_9.Size = New System.Drawing.Size(72, 42)
        Me.btn_9.TabIndex = 690
        Me.btn_9.Text = "9"
        Me.btn_9.UseVisualStyleBackColor = False
        '
        'btn_8
        '
        Me.btn_8.BackColor = System.Drawing.Color.DimGray
        Me.btn_8.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_8.FlatAppearance.BorderSize = 0
        Me.btn_8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_8.ForeColor = System.Drawing.Color.White
        Me.btn_8.Location = New System.Drawing.Point(75, 1)
        Me.btn_8.Name = "btn_8"
        Me.btn_8.Size = New System.Drawing.Size(72, 42)
        Me.btn_8.TabIndex = 689
        Me.btn_8.Text = "8"
        Me.btn_8.UseVisualStyleBackColor = False
        '
        'btn_7
        '
        Me.btn_7.BackColor = System.Drawing.Color.DimGray
        Me.btn_7.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_7.FlatAppearance.BorderSize = 0
        Me.btn_7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_7.ForeColor = System.Drawing.Color.White
        Me.btn_7.Location = New System.Drawing.Point(2, 1)
        Me.btn_7.Name = "btn_7"
        Me.btn_7.Size = New System.Drawing.Size(72, 42)
        Me.btn_7.TabIndex = 688
        Me.btn_7.Text = "7"
        Me.btn_7.UseVisualStyleBackColor = False
        '
        'txtAmountEntered
        '
        Me.txtAmountEntered.BackColor = System.Drawing.Color.White
        Me.txtAmountEntered.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmountEntered.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmountEntered.Location = New System.Drawing.Point(870, 566)
        Me.txtAmountEntered.Name = "txtAmountEntered"
        Me.txtAmountEntered.ReadOnly = True
        Me.txtAmountEntered.Size = New System.Drawing.Size(131, 33)
        Me.txtAmountEntered.TabIndex = 687
        Me.txtAmountEntered.Text = "$0.00"
        Me.txtAmountEntered.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChange
        '
        Me.txtChange.BackColor = System.Drawing.Color.White
        Me.txtChange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtChange.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChange.ForeColor = System.Drawing.Color.Black
        Me.txtChange.Location = New System.Drawing.Point(870, 600)
        Me.txtChange.Name = "txtChange"
        Me.txtChange.ReadOnly = True
        Me.txtChange.Size = New System.Drawing.Size(131, 35)
        Me.txtChange.TabIndex = 686
        Me.txtChange.Text = "$0.00"
        Me.txtChange.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(785, 615)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(63, 21)
        Me.Label18.TabIndex = 685
        Me.Label18.Text = "Change"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(786, 518)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(58, 17)
        Me.Label20.TabIndex = 684
        Me.Label20.Text = "Discount"
        '
        'txtTotal
        '
        Me.txtTotal.BackColor = System.Drawing.Color.White
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.ForeColor = System.Drawing.Color.Black
        Me.txtTotal.Location = New System.Drawing.Point(870, 536)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(130, 27)
        Me.txtTotal.TabIndex = 683
        Me.txtTotal.Text = "$0.00"
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(808, 548)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(37, 17)
        Me.Label21.TabIndex = 682
        Me.Label21.Text = "Total"
        '
        'txtDiscount
        '
        Me.txtDiscount.BackColor = System.Drawing.Color.White
        Me.txtDiscount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDiscount.Enabled = False
        Me.txtDiscount.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiscount.Location = New System.Drawing.Point(870, 511)
        Me.txtDiscount.Name = "txtDiscount"
        Me.txtDiscount.ReadOnly = True
        Me.txtDiscount.Size = New System.Drawing.Size(130, 23)
        Me.txtDiscount.TabIndex = 681
        Me.txtDiscount.Text = "$0.00"
        Me.txtDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCartEmpty
        '
        Me.lblCartEmpty.AutoSize = True
        Me.lblCartEmpty.BackColor = System.Drawing.Color.White
        Me.lblCartEmpty.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCartEmpty.ForeColor = System.Drawing.Color.Black
        Me.lblCartEmpty.Location = New System.Drawing.Point(853, 103)
        Me.lblCartEmpty.Name = "lblCartEmpty"
        Me.lblCartEmpty.Size = New System.Drawing.Size(117, 17)
        Me.lblCartEmpty.TabIndex = 722
        Me.lblCartEmpty.Text = "Your cart is empty."
        '
        'dgCart
        '
        Me.dgCart.AllowDrop = True
        Me.dgCart.AllowUserToAddRows = False
        Me.dgCart.AllowUserToDeleteRows = False
        Me.dgCart.AllowUserToOrderColumns = True
        Me.dgCart.AllowUserToResizeColumns = False
        Me.dgCart.AllowUserToResizeRows = False
        Me.dgCart.BackgroundColor = System.Drawing.Color.White
        Me.dgCart.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgCart.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgCart.ColumnHeadersVisible = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgCart.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgCart.Location = New System.Drawing.Point(721, 98)
        Me.dgCart.Name = "dgCart"
        Me.dgCart.ReadOnly = True
        Me.dgCart.RowHeadersVisible = False
        Me.dgCart.RowTemplate.Height = 47
        Me.dgCart.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgCart.Size = New System.Drawing.Size(279, 377)
        Me.dgCart.TabIndex = 721
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(792, 582)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(53, 17)
        Me.Label27.TabIndex = 724
        Me.Label27.Text = "Amount"
        '
        'pnlExtraButtons
        '
        Me.pnlExtraButtons.Controls.Add(Me.lblNoRecentOrders)
        Me.pnlExtraButtons.Controls.Add(Me.dgRecentOrders)
        Me.pnlExtraButtons.Controls.Add(Me.Panel6)
        Me.pnlExtraButtons.Location = New System.Drawing.Point(219, 509)
        Me.pnlExtraButtons.Name = "pnlExtraButtons"
        Me.pnlExtraButtons.Size = New System.Drawing.Size(321, 180)
        Me.pnlExtraButtons.TabIndex = 735
        '
        'lblNoRecentOrders
        '
        Me.lblNoRecentOrders.AutoSize = True
        Me.lblNoRecentOrders.BackColor = System.Drawing.Color.Silver
        Me.lblNoRecentOrders.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoRecentOrders.ForeColor = System.Drawing.Color.Black
        Me.lblNoRecentOrders.Location = New System.Drawing.Point(12, 35)
        Me.lblNoRecentOrders.Name = "lblNoRecentOrders"
        Me.lblNoRecentOrders.Size = New System.Drawing.Size(118, 17)
        Me.lblNoRecentOrders.TabIndex = 718
        Me.lblNoRecentOrders.Text = "No recent orders..."
        '
        'dgRecentOrders
        '
        Me.dgRecentOrders.AllowDrop = True
        Me.dgRecentOrders.AllowUserToAddRows = False
        Me.dgRecentOrders.AllowUserToDeleteRows = False
        Me.dgRecentOrders.AllowUserToOrderColumns = True
        Me.dgRecentOrders.AllowUserToResizeColumns = False
        Me.dgRecentOrders.AllowUserToResizeRows = False
        Me.dgRecentOrders.BackgroundColor = System.Drawing.Color.Silver
        Me.dgRecentOrders.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgRecentOrders.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgRecentOrders.ColumnHeadersVisible = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgRecentOrders.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgRecentOrders.Location = New System.Drawing.Point(6, 30)
        Me.dgRecentOrders.Name = "dgRecentOrders"
        Me.dgRecentOrders.ReadOnly = True
        Me.dgRecentOrders.RowHeadersVisible = False
        Me.dgRecentOrders.RowTemplate.Height = 28
        Me.dgRecentOrders.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgRecentOrders.Size = New System.Drawing.Size(321, 143)
        Me.dgRecentOrders.TabIndex = 716
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel6.Controls.Add(Me.Label25)
        Me.Panel6.Controls.Add(Me.Label23)
        Me.Panel6.Controls.Add(Me.Label31)
        Me.Panel6.Location = New System.Drawing.Point(6, 4)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(420, 34)
        Me.Panel6.TabIndex = 717
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(210, 3)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(79, 17)
        Me.Label25.TabIndex = 192
        Me.Label25.Text = "Change Due"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(102, 3)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(60, 17)
        Me.Label23.TabIndex = 191
        Me.Label23.Text = "Received"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(1, 3)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(37, 17)
        Me.Label31.TabIndex = 183
        Me.Label31.Text = "Total"
        '
        'btnSelectTable
        '
        Me.btnSelectTable.BackColor = System.Drawing.Color.White
        Me.btnSelectTable.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnSelectTable.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btnSelectTable.FlatAppearance.BorderSize = 0
        Me.btnSelectTable.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnSelectTable.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnSelectTable.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSelectTable.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelectTable.ForeColor = System.Drawing.Color.Black
        Me.btnSelectTable.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSelectTable.Location = New System.Drawing.Point(134, 29)
        Me.btnSelectTable.Name = "btnSelectTable"
        Me.btnSelectTable.Size = New System.Drawing.Size(280, 44)
        Me.btnSelectTable.TabIndex = 740
        Me.btnSelectTable.Text = "Select Ticket"
        Me.btnSelectTable.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btn_7)
        Me.Panel2.Controls.Add(Me.btn_8)
        Me.Panel2.Controls.Add(Me.btn_9)
        Me.Panel2.Controls.Add(Me.btn_4)
        Me.Panel2.Controls.Add(Me.btn_5)
        Me.Panel2.Controls.Add(Me.btn_6)
        Me.Panel2.Controls.Add(Me.btn_1)
        Me.Panel2.Controls.Add(Me.btn_2)
        Me.Panel2.Controls.Add(Me.btn_3)
        Me.Panel2.Controls.Add(Me.btn_0)
        Me.Panel2.Controls.Add(Me.btn_Dot)
        Me.Panel2.Controls.Add(Me.btnClear)
        Me.Panel2.Location = New System.Drawing.Point(544, 509)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(220, 180)
        Me.Panel2.TabIndex = 741
        '
        'btnClear
        '
        Me.btnClear.BackColor = System.Drawing.Color.DimGray
        Me.btnClear.BackgroundImage = My.Resources.Resources.delete
        Me.btnClear.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClear.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btnClear.FlatAppearance.BorderSize = 0
        Me.btnClear.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnClear.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClear.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.ForeColor = System.Drawing.Color.White
        Me.btnClear.Location = New System.Drawing.Point(2, 130)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(72, 42)
        Me.btnClear.TabIndex = 725
        Me.btnClear.UseVisualStyleBackColor = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FILEToolStripMenuItem, Me.GeneralToolStripMenuItem, Me.ReportsToolStripMenuItem, Me.ToolsToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1008, 24)
        Me.MenuStrip1.TabIndex = 742
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FILEToolStripMenuItem
        '
        Me.FILEToolStripMenuItem.Name = "FILEToolStripMenuItem"
        Me.FILEToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.FILEToolStripMenuItem.Text = "Logout"
        '
        'GeneralToolStripMenuItem
        '
        Me.GeneralToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddProductsToolStripMenuItem, Me.EditProductToolStripMenuItem, Me.ToolStripMenuItem1, Me.AddStaffToolStripMenuItem, Me.EditStaffToolStripMenuItem, Me.ToolStripMenuItem3, Me.AddCustomerToolStripMenuItem, Me.EditCustomerToolStripMenuItem, Me.ToolStripMenuItem2, Me.ReprintOrderToolStripMenuItem, Me.ToolStripMenuItem9, Me.SetupHomepageToolStripMenuItem})
        Me.GeneralToolStripMenuItem.Name = "GeneralToolStripMenuItem"
        Me.GeneralToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.GeneralToolStripMenuItem.Text = "General"
        '
        'AddProductsToolStripMenuItem
        '
        Me.AddProductsToolStripMenuItem.Name = "AddProductsToolStripMenuItem"
        Me.AddProductsToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.AddProductsToolStripMenuItem.Text = "Add Product"
        '
        'EditProductToolStripMenuItem
        '
        Me.EditProductToolStripMenuItem.Name = "EditProductToolStripMenuItem"
        Me.EditProductToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.EditProductToolStripMenuItem.Text = "Edit Product"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(163, 6)
        '
        'AddStaffToolStripMenuItem
        '
        Me.AddStaffToolStripMenuItem.Name = "AddStaffToolStripMenuItem"
        Me.AddStaffToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.AddStaffToolStripMenuItem.Text = "Add Staff"
        '
        'EditStaffToolStripMenuItem
        '
        Me.EditStaffToolStripMenuItem.Name = "EditStaffToolStripMenuItem"
        Me.EditStaffToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.EditStaffToolStripMenuItem.Text = "Edit Staff"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(163, 6)
        '
        'AddCustomerToolStripMenuItem
        '
        Me.AddCustomerToolStripMenuItem.Name = "AddCustomerToolStripMenuItem"
        Me.AddCustomerToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.AddCustomerToolStripMenuItem.Text = "Add Customer"
        '
        'EditCustomerToolStripMenuItem
        '
        Me.EditCustomerToolStripMenuItem.Name = "EditCustomerToolStripMenuItem"
        Me.EditCustomerToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.EditCustomerToolStripMenuItem.Text = "Edit Customer"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(163, 6)
        '
        'ReprintOrderToolStripMenuItem
        '
        Me.ReprintOrderToolStripMenuItem.Name = "ReprintOrderToolStripMenuItem"
        Me.ReprintOrderToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.ReprintOrderToolStripMenuItem.Text = "Reprint Order"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(163, 6)
        '
        'SetupHomepageToolStripMenuItem
        '
        Me.SetupHomepageToolStripMenuItem.Name = "SetupHomepageToolStripMenuItem"
        Me.SetupHomepageToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.SetupHomepageToolStripMenuItem.Text = "Setup Homepage"
        '
        'ReportsToolStripMenuItem
        '
        Me.ReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SalesReportToolStripMenuItem, Me.StockReportToolStripMenuItem, Me.ToolStripMenuItem4, Me.TillReportToolStripMenuItem})
        Me.ReportsToolStripMenuItem.Name = "ReportsToolStripMenuItem"
        Me.ReportsToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.ReportsToolStripMenuItem.Text = "Reports"
        '
        'SalesReportToolStripMenuItem
        '
        Me.SalesReportToolStripMenuItem.Name = "SalesReportToolStripMenuItem"
        Me.SalesReportToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.SalesReportToolStripMenuItem.Text = "Sales Report"
        '
        'StockReportToolStripMenuItem
        '
        Me.StockReportToolStripMenuItem.Name = "StockReportToolStripMenuItem"
        Me.StockReportToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.StockReportToolStripMenuItem.Text = "Stock Report"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(138, 6)
        '
        'TillReportToolStripMenuItem
        '
        Me.TillReportToolStripMenuItem.Name = "TillReportToolStripMenuItem"
        Me.TillReportToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.TillReportToolStripMenuItem.Text = "Till Report"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InvoiceLayoutToolStripMenuItem, Me.POSOptionsToolStripMenuItem, Me.ToolStripMenuItem5, Me.CreateBarcodesToolStripMenuItem, Me.ToolStripMenuItem6, Me.UpdatePOSToolStripMenuItem, Me.ToolStripMenuItem7, Me.ActivateSoftwareToolStripMenuItem, Me.BackupDatabaseToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ToolsToolStripMenuItem.Text = "Tools"
        '
        'InvoiceLayoutToolStripMenuItem
        '
        Me.InvoiceLayoutToolStripMenuItem.Name = "InvoiceLayoutToolStripMenuItem"
        Me.InvoiceLayoutToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.InvoiceLayoutToolStripMenuItem.Text = "Invoice Layout"
        '
        'POSOptionsToolStripMenuItem
        '
        Me.POSOptionsToolStripMenuItem.Name = "POSOptionsToolStripMenuItem"
        Me.POSOptionsToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.POSOptionsToolStripMenuItem.Text = "POS Options"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(163, 6)
        '
        'CreateBarcodesToolStripMenuItem
        '
        Me.CreateBarcodesToolStripMenuItem.Name = "CreateBarcodesToolStripMenuItem"
        Me.CreateBarcodesToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.CreateBarcodesToolStripMenuItem.Text = "Create Barcodes"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(163, 6)
        '
        'UpdatePOSToolStripMenuItem
        '
        Me.UpdatePOSToolStripMenuItem.Name = "UpdatePOSToolStripMenuItem"
        Me.UpdatePOSToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.UpdatePOSToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.UpdatePOSToolStripMenuItem.Text = "Update POS"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(163, 6)
        '
        'ActivateSoftwareToolStripMenuItem
        '
        Me.ActivateSoftwareToolStripMenuItem.Name = "ActivateSoftwareToolStripMenuItem"
        Me.ActivateSoftwareToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.ActivateSoftwareToolStripMenuItem.Text = "Activate Software"
        Me.ActivateSoftwareToolStripMenuItem.Visible = False
        '
        'BackupDatabaseToolStripMenuItem
        '
        Me.BackupDatabaseToolStripMenuItem.Name = "BackupDatabaseToolStripMenuItem"
        Me.BackupDatabaseToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.BackupDatabaseToolStripMenuItem.Text = "Backup Database"
        '
        'lblLoginName
        '
        Me.lblLoginName.AutoSize = True
        Me.lblLoginName.BackColor = System.Drawing.Color.Transparent
        Me.lblLoginName.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoginName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.lblLoginName.Location = New System.Drawing.Point(420, 52)
        Me.lblLoginName.Name = "lblLoginName"
        Me.lblLoginName.Size = New System.Drawing.Size(178, 21)
        Me.lblLoginName.TabIndex = 743
        Me.lblLoginName.Text = "Welcome, Sam Taylor!"
        '
        'lnkCustomerStatement
        '
        Me.lnkCustomerStatement.AutoSize = True
        Me.lnkCustomerStatement.BackColor = System.Drawing.Color.Transparent
        Me.lnkCustomerStatement.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkCustomerStatement.LinkColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.lnkCustomerStatement.Location = New System.Drawing.Point(63, 32)
        Me.lnkCustomerStatement.Name = "lnkCustomerStatement"
        Me.lnkCustomerStatement.Size = New System.Drawing.Size(66, 17)
        Me.lnkCustomerStatement.TabIndex = 745
        Me.lnkCustomerStatement.TabStop = True
        Me.lnkCustomerStatement.Text = "Statement"
        Me.lnkCustomerStatement.Visible = False
        '
        'btnMyCustomer
        '
        Me.btnMyCustomer.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btnMyCustomer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnMyCustomer.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btnMyCustomer.FlatAppearance.BorderSize = 2
        Me.btnMyCustomer.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btnMyCustomer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btnMyCustomer.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnMyCustomer.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMyCustomer.ForeColor = System.Drawing.Color.Transparent
        Me.btnMyCustomer.Location = New System.Drawing.Point(9, 29)
        Me.btnMyCustomer.Name = "btnMyCustomer"
        Me.btnMyCustomer.Size = New System.Drawing.Size(123, 44)
        Me.btnMyCustomer.TabIndex = 744
        Me.btnMyCustomer.Text = "Cash Sale"
        Me.btnMyCustomer.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMyCustomer.UseVisualStyleBackColor = False
        '
        'btn_pro_35
        '
        Me.btn_pro_35.BackColor = System.Drawing.Color.Gray
        Me.btn_pro_35.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_35.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_35.FlatAppearance.BorderSize = 0
        Me.btn_pro_35.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_35.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_35.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_35.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_35.ForeColor = System.Drawing.Color.White
        Me.btn_pro_35.Location = New System.Drawing.Point(594, 419)
        Me.btn_pro_35.Name = "btn_pro_35"
        Me.btn_pro_35.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_35.TabIndex = 835
        Me.btn_pro_35.Text = "Main"
        Me.btn_pro_35.UseVisualStyleBackColor = False
        Me.btn_pro_35.Visible = False
        '
        'btn_pro_30
        '
        Me.btn_pro_30.BackColor = System.Drawing.Color.Gray
        Me.btn_pro_30.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_30.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_30.FlatAppearance.BorderSize = 0
        Me.btn_pro_30.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_30.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_30.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_30.ForeColor = System.Drawing.Color.White
        Me.btn_pro_30.Location = New System.Drawing.Point(594, 362)
        Me.btn_pro_30.Name = "btn_pro_30"
        Me.btn_pro_30.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_30.TabIndex = 834
        Me.btn_pro_30.Text = "Main"
        Me.btn_pro_30.UseVisualStyleBackColor = False
        Me.btn_pro_30.Visible = False
        '
        'btn_pro_25
        '
        Me.btn_pro_25.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_25.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_25.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_25.FlatAppearance.BorderSize = 0
        Me.btn_pro_25.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_25.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_25.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_25.ForeColor = System.Drawing.Color.White
        Me.btn_pro_25.Location = New System.Drawing.Point(594, 305)
        Me.btn_pro_25.Name = "btn_pro_25"
        Me.btn_pro_25.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_25.TabIndex = 833
        Me.btn_pro_25.Text = "Main"
        Me.btn_pro_25.UseVisualStyleBackColor = False
        Me.btn_pro_25.Visible = False
        '
        'btn_pro_20
        '
        Me.btn_pro_20.BackColor = System.Drawing.Color.Gray
        Me.btn_pro_20.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_20.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_20.FlatAppearance.BorderSize = 0
        Me.btn_pro_20.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_20.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_20.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_20.ForeColor = System.Drawing.Color.White
        Me.btn_pro_20.Location = New System.Drawing.Point(594, 248)
        Me.btn_pro_20.Name = "btn_pro_20"
        Me.btn_pro_20.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_20.TabIndex = 832
        Me.btn_pro_20.Text = "Main"
        Me.btn_pro_20.UseVisualStyleBackColor = False
        Me.btn_pro_20.Visible = False
        '
        'btn_pro_15
        '
        Me.btn_pro_15.BackColor = System.Drawing.Color.Gray
        Me.btn_pro_15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_15.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_15.FlatAppearance.BorderSize = 0
        Me.btn_pro_15.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_15.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_15.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_15.ForeColor = System.Drawing.Color.White
        Me.btn_pro_15.Location = New System.Drawing.Point(594, 191)
        Me.btn_pro_15.Name = "btn_pro_15"
        Me.btn_pro_15.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_15.TabIndex = 831
        Me.btn_pro_15.Text = "Main"
        Me.btn_pro_15.UseVisualStyleBackColor = False
        Me.btn_pro_15.Visible = False
        '
        'btn_pro_10
        '
        Me.btn_pro_10.BackColor = System.Drawing.Color.Gray
        Me.btn_pro_10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_10.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_10.FlatAppearance.BorderSize = 0
        Me.btn_pro_10.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_10.ForeColor = System.Drawing.Color.White
        Me.btn_pro_10.Location = New System.Drawing.Point(594, 134)
        Me.btn_pro_10.Name = "btn_pro_10"
        Me.btn_pro_10.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_10.TabIndex = 830
        Me.btn_pro_10.Text = "Main"
        Me.btn_pro_10.UseVisualStyleBackColor = False
        Me.btn_pro_10.Visible = False
        '
        'btn_pro_5
        '
        Me.btn_pro_5.BackColor = System.Drawing.Color.Gray
        Me.btn_pro_5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_5.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_5.FlatAppearance.BorderSize = 0
        Me.btn_pro_5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_5.ForeColor = System.Drawing.Color.White
        Me.btn_pro_5.Location = New System.Drawing.Point(594, 77)
        Me.btn_pro_5.Name = "btn_pro_5"
        Me.btn_pro_5.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_5.TabIndex = 829
        Me.btn_pro_5.Text = "Main"
        Me.btn_pro_5.UseVisualStyleBackColor = False
        Me.btn_pro_5.Visible = False
        '
        'btn_pro_34
        '
        Me.btn_pro_34.BackColor = System.Drawing.Color.Gray
        Me.btn_pro_34.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_34.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_34.FlatAppearance.BorderSize = 0
        Me.btn_pro_34.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_34.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_34.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_34.ForeColor = System.Drawing.Color.White
        Me.btn_pro_34.Location = New System.Drawing.Point(479, 419)
        Me.btn_pro_34.Name = "btn_pro_34"
        Me.btn_pro_34.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_34.TabIndex = 828
        Me.btn_pro_34.Text = "Main"
        Me.btn_pro_34.UseVisualStyleBackColor = False
        Me.btn_pro_34.Visible = False
        '
        'btn_pro_33
        '
        Me.btn_pro_33.BackColor = System.Drawing.Color.Gray
        Me.btn_pro_33.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_33.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_33.FlatAppearance.BorderSize = 0
        Me.btn_pro_33.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_33.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_33.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_33.ForeColor = System.Drawing.Color.White
        Me.btn_pro_33.Location = New System.Drawing.Point(364, 419)
        Me.btn_pro_33.Name = "btn_pro_33"
        Me.btn_pro_33.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_33.TabIndex = 827
        Me.btn_pro_33.Text = "Main"
        Me.btn_pro_33.UseVisualStyleBackColor = False
        Me.btn_pro_33.Visible = False
        '
        'btn_pro_32
        '
        Me.btn_pro_32.BackColor = System.Drawing.Color.Gray
        Me.btn_pro_32.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_32.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_32.FlatAppearance.BorderSize = 0
        Me.btn_pro_32.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_32.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_32.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_32.ForeColor = System.Drawing.Color.White
        Me.btn_pro_32.Location = New System.Drawing.Point(249, 419)
        Me.btn_pro_32.Name = "btn_pro_32"
        Me.btn_pro_32.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_32.TabIndex = 826
        Me.btn_pro_32.Text = "Main"
        Me.btn_pro_32.UseVisualStyleBackColor = False
        Me.btn_pro_32.Visible = False
        '
        'btn_pro_31
        '
        Me.btn_pro_31.BackColor = System.Drawing.Color.Gray
        Me.btn_pro_31.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_31.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_31.FlatAppearance.BorderSize = 0
        Me.btn_pro_31.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_31.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_31.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_31.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_31.ForeColor = System.Drawing.Color.White
        Me.btn_pro_31.Location = New System.Drawing.Point(134, 419)
        Me.btn_pro_31.Name = "btn_pro_31"
        Me.btn_pro_31.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_31.TabIndex = 825
        Me.btn_pro_31.Text = "Main"
        Me.btn_pro_31.UseVisualStyleBackColor = False
        Me.btn_pro_31.Visible = False
        '
        'btn_pro_29
        '
        Me.btn_pro_29.BackColor = System.Drawing.Color.Gray
        Me.btn_pro_29.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_29.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_29.FlatAppearance.BorderSize = 0
        Me.btn_pro_29.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_29.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_29.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_29.ForeColor = System.Drawing.Color.White
        Me.btn_pro_29.Location = New System.Drawing.Point(479, 362)
        Me.btn_pro_29.Name = "btn_pro_29"
        Me.btn_pro_29.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_29.TabIndex = 824
        Me.btn_pro_29.Text = "Main"
        Me.btn_pro_29.UseVisualStyleBackColor = False
        Me.btn_pro_29.Visible = False
        '
        'btn_pro_28
        '
        Me.btn_pro_28.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_28.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_28.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_28.FlatAppearance.BorderSize = 0
        Me.btn_pro_28.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_28.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_28.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_28.ForeColor = System.Drawing.Color.White
        Me.btn_pro_28.Location = New System.Drawing.Point(364, 362)
        Me.btn_pro_28.Name = "btn_pro_28"
        Me.btn_pro_28.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_28.TabIndex = 823
        Me.btn_pro_28.Text = "Main"
        Me.btn_pro_28.UseVisualStyleBackColor = False
        Me.btn_pro_28.Visible = False
        '
        'btn_pro_27
        '
        Me.btn_pro_27.BackColor = System.Drawing.Color.Gray
        Me.btn_pro_27.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_27.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_27.FlatAppearance.BorderSize = 0
        Me.btn_pro_27.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_27.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_27.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_27.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_27.ForeColor = System.Drawing.Color.White
        Me.btn_pro_27.Location = New System.Drawing.Point(249, 362)
        Me.btn_pro_27.Name = "btn_pro_27"
        Me.btn_pro_27.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_27.TabIndex = 822
        Me.btn_pro_27.Text = "Main"
        Me.btn_pro_27.UseVisualStyleBackColor = False
        Me.btn_pro_27.Visible = False
        '
        'btn_pro_26
        '
        Me.btn_pro_26.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_26.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_26.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_26.FlatAppearance.BorderSize = 0
        Me.btn_pro_26.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_26.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_26.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_26.ForeColor = System.Drawing.Color.White
        Me.btn_pro_26.Location = New System.Drawing.Point(134, 362)
        Me.btn_pro_26.Name = "btn_pro_26"
        Me.btn_pro_26.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_26.TabIndex = 821
        Me.btn_pro_26.Text = "Main"
        Me.btn_pro_26.UseVisualStyleBackColor = False
        Me.btn_pro_26.Visible = False
        '
        'btn_pro_24
        '
        Me.btn_pro_24.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_24.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_24.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_24.FlatAppearance.BorderSize = 0
        Me.btn_pro_24.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_24.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_24.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_24.ForeColor = System.Drawing.Color.White
        Me.btn_pro_24.Location = New System.Drawing.Point(479, 305)
        Me.btn_pro_24.Name = "btn_pro_24"
        Me.btn_pro_24.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_24.TabIndex = 820
        Me.btn_pro_24.Text = "Main"
        Me.btn_pro_24.UseVisualStyleBackColor = False
        Me.btn_pro_24.Visible = False
        '
        'btn_pro_23
        '
        Me.btn_pro_23.BackColor = System.Drawing.Color.Gray
        Me.btn_pro_23.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_23.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_23.FlatAppearance.BorderSize = 0
        Me.btn_pro_23.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_23.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_23.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_23.ForeColor = System.Drawing.Color.White
        Me.btn_pro_23.Location = New System.Drawing.Point(364, 305)
        Me.btn_pro_23.Name = "btn_pro_23"
        Me.btn_pro_23.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_23.TabIndex = 819
        Me.btn_pro_23.Text = "Main"
        Me.btn_pro_23.UseVisualStyleBackColor = False
        Me.btn_pro_23.Visible = False
        '
        'btn_pro_22
        '
        Me.btn_pro_22.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_22.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_22.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_22.FlatAppearance.BorderSize = 0
        Me.btn_pro_22.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_22.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_22.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_22.ForeColor = System.Drawing.Color.White
        Me.btn_pro_22.Location = New System.Drawing.Point(249, 305)
        Me.btn_pro_22.Name = "btn_pro_22"
        Me.btn_pro_22.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_22.TabIndex = 818
        Me.btn_pro_22.Text = "Main"
        Me.btn_pro_22.UseVisualStyleBackColor = False
        Me.btn_pro_22.Visible = False
        '
        'btn_pro_21
        '
        Me.btn_pro_21.BackColor = System.Drawing.Color.Gray
        Me.btn_pro_21.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_21.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_21.FlatAppearance.BorderSize = 0
        Me.btn_pro_21.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_21.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_21.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_21.ForeColor = System.Drawing.Color.White
        Me.btn_pro_21.Location = New System.Drawing.Point(134, 305)
        Me.btn_pro_21.Name = "btn_pro_21"
        Me.btn_pro_21.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_21.TabIndex = 817
        Me.btn_pro_21.Text = "Main"
        Me.btn_pro_21.UseVisualStyleBackColor = False
        Me.btn_pro_21.Visible = False
        '
        'btn_pro_19
        '
        Me.btn_pro_19.BackColor = System.Drawing.Color.Gray
        Me.btn_pro_19.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_19.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_19.FlatAppearance.BorderSize = 0
        Me.btn_pro_19.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_19.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_19.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_19.ForeColor = System.Drawing.Color.White
        Me.btn_pro_19.Location = New System.Drawing.Point(479, 248)
        Me.btn_pro_19.Name = "btn_pro_19"
        Me.btn_pro_19.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_19.TabIndex = 816
        Me.btn_pro_19.Text = "Main"
        Me.btn_pro_19.UseVisualStyleBackColor = False
        Me.btn_pro_19.Visible = False
        '
        'btn_pro_18
        '
        Me.btn_pro_18.BackColor = System.Drawing.Color.Gray
        Me.btn_pro_18.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_18.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_18.FlatAppearance.BorderSize = 0
        Me.btn_pro_18.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_18.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_18.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_18.ForeColor = System.Drawing.Color.White
        Me.btn_pro_18.Location = New System.Drawing.Point(364, 248)
        Me.btn_pro_18.Name = "btn_pro_18"
        Me.btn_pro_18.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_18.TabIndex = 815
        Me.btn_pro_18.Text = "Main"
        Me.btn_pro_18.UseVisualStyleBackColor = False
        Me.btn_pro_18.Visible = False
        '
        'btn_pro_17
        '
        Me.btn_pro_17.BackColor = System.Drawing.Color.Gray
        Me.btn_pro_17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_17.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_17.FlatAppearance.BorderSize = 0
        Me.btn_pro_17.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_17.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_17.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_17.ForeColor = System.Drawing.Color.White
        Me.btn_pro_17.Location = New System.Drawing.Point(249, 248)
        Me.btn_pro_17.Name = "btn_pro_17"
        Me.btn_pro_17.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_17.TabIndex = 814
        Me.btn_pro_17.Text = "Main"
        Me.btn_pro_17.UseVisualStyleBackColor = False
        Me.btn_pro_17.Visible = False
        '
        'btn_pro_16
        '
        Me.btn_pro_16.BackColor = System.Drawing.Color.Gray
        Me.btn_pro_16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_16.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_16.FlatAppearance.BorderSize = 0
        Me.btn_pro_16.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_16.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_16.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_16.ForeColor = System.Drawing.Color.White
        Me.btn_pro_16.Location = New System.Drawing.Point(134, 248)
        Me.btn_pro_16.Name = "btn_pro_16"
        Me.btn_pro_16.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_16.TabIndex = 813
        Me.btn_pro_16.Text = "Main"
        Me.btn_pro_16.UseVisualStyleBackColor = False
        Me.btn_pro_16.Visible = False
        '
        'btn_pro_14
        '
        Me.btn_pro_14.BackColor = System.Drawing.Color.Gray
        Me.btn_pro_14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_14.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_14.FlatAppearance.BorderSize = 0
        Me.btn_pro_14.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_14.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_14.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_14.ForeColor = System.Drawing.Color.White
        Me.btn_pro_14.Location = New System.Drawing.Point(479, 191)
        Me.btn_pro_14.Name = "btn_pro_14"
        Me.btn_pro_14.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_14.TabIndex = 812
        Me.btn_pro_14.Text = "Main"
        Me.btn_pro_14.UseVisualStyleBackColor = False
        Me.btn_pro_14.Visible = False
        '
        'btn_pro_13
        '
        Me.btn_pro_13.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_13.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_13.FlatAppearance.BorderSize = 0
        Me.btn_pro_13.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_13.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_13.ForeColor = System.Drawing.Color.White
        Me.btn_pro_13.Location = New System.Drawing.Point(364, 191)
        Me.btn_pro_13.Name = "btn_pro_13"
        Me.btn_pro_13.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_13.TabIndex = 811
        Me.btn_pro_13.Text = "Main"
        Me.btn_pro_13.UseVisualStyleBackColor = False
        Me.btn_pro_13.Visible = False
        '
        'btn_pro_12
        '
        Me.btn_pro_12.BackColor = System.Drawing.Color.Gray
        Me.btn_pro_12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_12.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_12.FlatAppearance.BorderSize = 0
        Me.btn_pro_12.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_12.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_12.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_12.ForeColor = System.Drawing.Color.White
        Me.btn_pro_12.Location = New System.Drawing.Point(249, 191)
        Me.btn_pro_12.Name = "btn_pro_12"
        Me.btn_pro_12.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_12.TabIndex = 810
        Me.btn_pro_12.Text = "Main"
        Me.btn_pro_12.UseVisualStyleBackColor = False
        Me.btn_pro_12.Visible = False
        '
        'btn_pro_11
        '
        Me.btn_pro_11.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_11.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_11.FlatAppearance.BorderSize = 0
        Me.btn_pro_11.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_11.ForeColor = System.Drawing.Color.White
        Me.btn_pro_11.Location = New System.Drawing.Point(134, 191)
        Me.btn_pro_11.Name = "btn_pro_11"
        Me.btn_pro_11.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_11.TabIndex = 809
        Me.btn_pro_11.Text = "Main"
        Me.btn_pro_11.UseVisualStyleBackColor = False
        Me.btn_pro_11.Visible = False
        '
        'btn_pro_9
        '
        Me.btn_pro_9.BackColor = System.Drawing.Color.Gray
        Me.btn_pro_9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_9.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_9.FlatAppearance.BorderSize = 0
        Me.btn_pro_9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_9.ForeColor = System.Drawing.Color.White
        Me.btn_pro_9.Location = New System.Drawing.Point(479, 134)
        Me.btn_pro_9.Name = "btn_pro_9"
        Me.btn_pro_9.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_9.TabIndex = 808
        Me.btn_pro_9.Text = "Main"
        Me.btn_pro_9.UseVisualStyleBackColor = False
        Me.btn_pro_9.Visible = False
        '
        'btn_pro_8
        '
        Me.btn_pro_8.BackColor = System.Drawing.Color.Gray
        Me.btn_pro_8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_8.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_8.FlatAppearance.BorderSize = 0
        Me.btn_pro_8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_8.ForeColor = System.Drawing.Color.White
        Me.btn_pro_8.Location = New System.Drawing.Point(364, 134)
        Me.btn_pro_8.Name = "btn_pro_8"
        Me.btn_pro_8.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_8.TabIndex = 807
        Me.btn_pro_8.Text = "Main"
        Me.btn_pro_8.UseVisualStyleBackColor = False
        Me.btn_pro_8.Visible = False
        '
        'btn_pro_7
        '
        Me.btn_pro_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_7.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_7.FlatAppearance.BorderSize = 0
        Me.btn_pro_7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_7.ForeColor = System.Drawing.Color.White
        Me.btn_pro_7.Location = New System.Drawing.Point(249, 134)
        Me.btn_pro_7.Name = "btn_pro_7"
        Me.btn_pro_7.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_7.TabIndex = 806
        Me.btn_pro_7.Text = "Main"
        Me.btn_pro_7.UseVisualStyleBackColor = False
        Me.btn_pro_7.Visible = False
        '
        'btn_pro_6
        '
        Me.btn_pro_6.BackColor = System.Drawing.Color.Gray
        Me.btn_pro_6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_6.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_6.FlatAppearance.BorderSize = 0
        Me.btn_pro_6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_6.ForeColor = System.Drawing.Color.White
        Me.btn_pro_6.Location = New System.Drawing.Point(134, 134)
        Me.btn_pro_6.Name = "btn_pro_6"
        Me.btn_pro_6.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_6.TabIndex = 805
        Me.btn_pro_6.Text = "Main"
        Me.btn_pro_6.UseVisualStyleBackColor = False
        Me.btn_pro_6.Visible = False
        '
        'btn_pro_4
        '
        Me.btn_pro_4.BackColor = System.Drawing.Color.Gray
        Me.btn_pro_4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_4.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_4.FlatAppearance.BorderSize = 0
        Me.btn_pro_4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_4.ForeColor = System.Drawing.Color.White
        Me.btn_pro_4.Location = New System.Drawing.Point(479, 77)
        Me.btn_pro_4.Name = "btn_pro_4"
        Me.btn_pro_4.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_4.TabIndex = 804
        Me.btn_pro_4.Text = "Main"
        Me.btn_pro_4.UseVisualStyleBackColor = False
        Me.btn_pro_4.Visible = False
        '
        'btn_pro_3
        '
        Me.btn_pro_3.BackColor = System.Drawing.Color.Gray
        Me.btn_pro_3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_3.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_3.FlatAppearance.BorderSize = 0
        Me.btn_pro_3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_3.ForeColor = System.Drawing.Color.White
        Me.btn_pro_3.Location = New System.Drawing.Point(364, 77)
        Me.btn_pro_3.Name = "btn_pro_3"
        Me.btn_pro_3.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_3.TabIndex = 803
        Me.btn_pro_3.Text = "Main"
        Me.btn_pro_3.UseVisualStyleBackColor = False
        Me.btn_pro_3.Visible = False
        '
        'btn_pro_2
        '
        Me.btn_pro_2.BackColor = System.Drawing.Color.Gray
        Me.btn_pro_2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_2.FlatAppearance.BorderSize = 0
        Me.btn_pro_2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_2.ForeColor = System.Drawing.Color.White
        Me.btn_pro_2.Location = New System.Drawing.Point(249, 77)
        Me.btn_pro_2.Name = "btn_pro_2"
        Me.btn_pro_2.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_2.TabIndex = 802
        Me.btn_pro_2.Text = "Main"
        Me.btn_pro_2.UseVisualStyleBackColor = False
        Me.btn_pro_2.Visible = False
        '
        'btn_pro_1
        '
        Me.btn_pro_1.BackColor = System.Drawing.Color.Gray
        Me.btn_pro_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pro_1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pro_1.FlatAppearance.BorderSize = 0
        Me.btn_pro_1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn_pro_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pro_1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pro_1.ForeColor = System.Drawing.Color.White
        Me.btn_pro_1.Location = New System.Drawing.Point(134, 77)
        Me.btn_pro_1.Name = "btn_pro_1"
        Me.btn_pro_1.Size = New System.Drawing.Size(114, 56)
        Me.btn_pro_1.TabIndex = 801
        Me.btn_pro_1.Text = "Main"
        Me.btn_pro_1.UseVisualStyleBackColor = False
        Me.btn_pro_1.Visible = False
        '
        'btn_cat_2
        '
        Me.btn_cat_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_cat_2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_cat_2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_cat_2.FlatAppearance.BorderSize = 0
        Me.btn_cat_2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btn_cat_2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btn_cat_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_cat_2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_cat_2.ForeColor = System.Drawing.Color.Transparent
        Me.btn_cat_2.Location = New System.Drawing.Point(9, 143)
        Me.btn_cat_2.Name = "btn_cat_2"
        Me.btn_cat_2.Size = New System.Drawing.Size(123, 65)
        Me.btn_cat_2.TabIndex = 800
        Me.btn_cat_2.Text = "Menu"
        Me.btn_cat_2.UseVisualStyleBackColor = False
        '
        'btn_cat_6
        '
        Me.btn_cat_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_cat_6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_cat_6.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_cat_6.FlatAppearance.BorderSize = 0
        Me.btn_cat_6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btn_cat_6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btn_cat_6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_cat_6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_cat_6.ForeColor = System.Drawing.Color.Transparent
        Me.btn_cat_6.Location = New System.Drawing.Point(9, 407)
        Me.btn_cat_6.Name = "btn_cat_6"
        Me.btn_cat_6.Size = New System.Drawing.Size(123, 68)
        Me.btn_cat_6.TabIndex = 798
        Me.btn_cat_6.Text = "Menu"
        Me.btn_cat_6.UseVisualStyleBackColor = False
        '
        'btn_cat_4
        '
        Me.btn_cat_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_cat_4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_cat_4.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_cat_4.FlatAppearance.BorderSize = 0
        Me.btn_cat_4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btn_cat_4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btn_cat_4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_cat_4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_cat_4.ForeColor = System.Drawing.Color.Transparent
        Me.btn_cat_4.Location = New System.Drawing.Point(9, 275)
        Me.btn_cat_4.Name = "btn_cat_4"
        Me.btn_cat_4.Size = New System.Drawing.Size(123, 65)
        Me.btn_cat_4.TabIndex = 797
        Me.btn_cat_4.Text = "Menu"
        Me.btn_cat_4.UseVisualStyleBackColor = False
        '
        'btn_cat_5
        '
        Me.btn_cat_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_cat_5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_cat_5.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_cat_5.FlatAppearance.BorderSize = 0
        Me.btn_cat_5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btn_cat_5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btn_cat_5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_cat_5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_cat_5.ForeColor = System.Drawing.Color.Transparent
        Me.btn_cat_5.Location = New System.Drawing.Point(9, 341)
        Me.btn_cat_5.Name = "btn_cat_5"
        Me.btn_cat_5.Size = New System.Drawing.Size(123, 65)
        Me.btn_cat_5.TabIndex = 796
        Me.btn_cat_5.Text = "Menu"
        Me.btn_cat_5.UseVisualStyleBackColor = False
        '
        'btn_cat_3
        '
        Me.btn_cat_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_cat_3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_cat_3.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_cat_3.FlatAppearance.BorderSize = 0
        Me.btn_cat_3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btn_cat_3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btn_cat_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_cat_3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_cat_3.ForeColor = System.Drawing.Color.Transparent
        Me.btn_cat_3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_cat_3.Location = New System.Drawing.Point(9, 209)
        Me.btn_cat_3.Name = "btn_cat_3"
        Me.btn_cat_3.Size = New System.Drawing.Size(123, 65)
        Me.btn_cat_3.TabIndex = 795
        Me.btn_cat_3.Text = "Menu"
        Me.btn_cat_3.UseVisualStyleBackColor = False
        '
        'btn_cat_1
        '
        Me.btn_cat_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_cat_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_cat_1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_cat_1.FlatAppearance.BorderSize = 0
        Me.btn_cat_1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btn_cat_1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btn_cat_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_cat_1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_cat_1.ForeColor = System.Drawing.Color.Transparent
        Me.btn_cat_1.Location = New System.Drawing.Point(9, 77)
        Me.btn_cat_1.Name = "btn_cat_1"
        Me.btn_cat_1.Size = New System.Drawing.Size(123, 65)
        Me.btn_cat_1.TabIndex = 794
        Me.btn_cat_1.Text = "Menu"
        Me.btn_cat_1.UseVisualStyleBackColor = False
        '
        'btnEditItem
        '
        Me.btnEditItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btnEditItem.BackgroundImage = My.Resources.Resources.EditItem
        Me.btnEditItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnEditItem.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btnEditItem.FlatAppearance.BorderSize = 2
        Me.btnEditItem.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btnEditItem.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btnEditItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditItem.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditItem.ForeColor = System.Drawing.Color.White
        Me.btnEditItem.Location = New System.Drawing.Point(927, 475)
        Me.btnEditItem.Name = "btnEditItem"
        Me.btnEditItem.Size = New System.Drawing.Size(73, 29)
        Me.btnEditItem.TabIndex = 840
        Me.btnEditItem.Text = "Edit"
        Me.btnEditItem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEditItem.UseVisualStyleBackColor = False
        Me.btnEditItem.Visible = False
        '
        'btn_up
        '
        Me.btn_up.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_up.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_up.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_up.FlatAppearance.BorderSize = 0
        Me.btn_up.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_up.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_up.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_up.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_up.ForeColor = System.Drawing.Color.Transparent
        Me.btn_up.Image = My.Resources.Resources.upArrow
        Me.btn_up.Location = New System.Drawing.Point(10, 477)
        Me.btn_up.Name = "btn_up"
        Me.btn_up.Size = New System.Drawing.Size(60, 30)
        Me.btn_up.TabIndex = 839
        Me.btn_up.UseVisualStyleBackColor = False
        Me.btn_up.Visible = False
        '
        'btnFirstPage
        '
        Me.btnFirstPage.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnFirstPage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnFirstPage.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btnFirstPage.FlatAppearance.BorderSize = 0
        Me.btnFirstPage.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnFirstPage.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnFirstPage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFirstPage.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFirstPage.ForeColor = System.Drawing.Color.Transparent
        Me.btnFirstPage.Image = My.Resources.Resources.leftArrow
        Me.btnFirstPage.Location = New System.Drawing.Point(604, 477)
        Me.btnFirstPage.Name = "btnFirstPage"
        Me.btnFirstPage.Size = New System.Drawing.Size(52, 30)
        Me.btnFirstPage.TabIndex = 837
        Me.btnFirstPage.UseVisualStyleBackColor = False
        Me.btnFirstPage.Visible = False
        '
        'btnNextPage
        '
        Me.btnNextPage.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnNextPage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnNextPage.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btnNextPage.FlatAppearance.BorderSize = 0
        Me.btnNextPage.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnNextPage.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnNextPage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNextPage.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNextPage.ForeColor = System.Drawing.Color.Transparent
        Me.btnNextPage.Image = My.Resources.Resources.rightArrow
        Me.btnNextPage.Location = New System.Drawing.Point(657, 477)
        Me.btnNextPage.Name = "btnNextPage"
        Me.btnNextPage.Size = New System.Drawing.Size(52, 30)
        Me.btnNextPage.TabIndex = 836
        Me.btnNextPage.UseVisualStyleBackColor = False
        '
        'btn_down
        '
        Me.btn_down.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_down.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_down.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_down.FlatAppearance.BorderSize = 0
        Me.btn_down.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_down.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_down.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_down.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_down.ForeColor = System.Drawing.Color.Transparent
        Me.btn_down.Image = My.Resources.Resources.downArrow
        Me.btn_down.Location = New System.Drawing.Point(72, 477)
        Me.btn_down.Name = "btn_down"
        Me.btn_down.Size = New System.Drawing.Size(60, 30)
        Me.btn_down.TabIndex = 799
        Me.btn_down.UseVisualStyleBackColor = False
        '
        'btnDelivery
        '
        Me.btnDelivery.BackColor = System.Drawing.Color.Transparent
        Me.btnDelivery.BackgroundImage = My.Resources.Resources.docketBook
        Me.btnDelivery.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnDelivery.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnDelivery.FlatAppearance.BorderSize = 0
        Me.btnDelivery.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnDelivery.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.btnDelivery.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelivery.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelivery.ForeColor = System.Drawing.Color.Transparent
        Me.btnDelivery.Location = New System.Drawing.Point(722, 476)
        Me.btnDelivery.Name = "btnDelivery"
        Me.btnDelivery.Size = New System.Drawing.Size(56, 30)
        Me.btnDelivery.TabIndex = 793
        Me.btnDelivery.UseVisualStyleBackColor = False
        Me.btnDelivery.Visible = False
        '
        'btnFloorMap
        '
        Me.btnFloorMap.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btnFloorMap.BackgroundImage = My.Resources.Resources.Ticket
        Me.btnFloorMap.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnFloorMap.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFloorMap.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFloorMap.ForeColor = System.Drawing.Color.White
        Me.btnFloorMap.Location = New System.Drawing.Point(12, 511)
        Me.btnFloorMap.Name = "btnFloorMap"
        Me.btnFloorMap.Size = New System.Drawing.Size(207, 171)
        Me.btnFloorMap.TabIndex = 734
        Me.btnFloorMap.Text = "Ticket Map"
        Me.btnFloorMap.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnFloorMap.UseVisualStyleBackColor = False
        '
        'btnClearSale
        '
        Me.btnClearSale.BackColor = System.Drawing.Color.Transparent
        Me.btnClearSale.BackgroundImage = My.Resources.Resources.clearSale
        Me.btnClearSale.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnClearSale.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnClearSale.FlatAppearance.BorderSize = 0
        Me.btnClearSale.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnClearSale.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.btnClearSale.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClearSale.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearSale.ForeColor = System.Drawing.Color.Transparent
        Me.btnClearSale.Location = New System.Drawing.Point(915, 40)
        Me.btnClearSale.Name = "btnClearSale"
        Me.btnClearSale.Size = New System.Drawing.Size(85, 29)
        Me.btnClearSale.TabIndex = 714
        Me.btnClearSale.Text = "Clear"
        Me.btnClearSale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClearSale.UseVisualStyleBackColor = False
        '
        'btnAddDiscount
        '
        Me.btnAddDiscount.BackColor = System.Drawing.Color.Transparent
        Me.btnAddDiscount.BackgroundImage = My.Resources.Resources.discount
        Me.btnAddDiscount.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddDiscount.FlatAppearance.BorderSize = 0
        Me.btnAddDiscount.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnAddDiscount.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnAddDiscount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddDiscount.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddDiscount.ForeColor = System.Drawing.Color.Transparent
        Me.btnAddDiscount.Location = New System.Drawing.Point(847, 511)
        Me.btnAddDiscount.Name = "btnAddDiscount"
        Me.btnAddDiscount.Size = New System.Drawing.Size(22, 22)
        Me.btnAddDiscount.TabIndex = 703
        Me.btnAddDiscount.UseVisualStyleBackColor = False
        '
        'btnCash
        '
        Me.btnCash.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btnCash.BackgroundImage = My.Resources.Resources.payCash
        Me.btnCash.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCash.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCash.ForeColor = System.Drawing.Color.White
        Me.btnCash.Location = New System.Drawing.Point(927, 638)
        Me.btnCash.Name = "btnCash"
        Me.btnCash.Size = New System.Drawing.Size(76, 44)
        Me.btnCash.TabIndex = 7
        Me.btnCash.Text = "Cash"
        Me.btnCash.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCash.UseVisualStyleBackColor = False
        '
        'btnAccount
        '
        Me.btnAccount.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btnAccount.BackgroundImage = My.Resources.Resources.payAccount
        Me.btnAccount.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAccount.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAccount.ForeColor = System.Drawing.Color.White
        Me.btnAccount.Location = New System.Drawing.Point(770, 638)
        Me.btnAccount.Name = "btnAccount"
        Me.btnAccount.Size = New System.Drawing.Size(76, 44)
        Me.btnAccount.TabIndex = 6
        Me.btnAccount.Text = "Pay Later"
        Me.btnAccount.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAccount.UseVisualStyleBackColor = False
        '
        'btnEftpos
        '
        Me.btnEftpos.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btnEftpos.BackgroundImage = My.Resources.Resources.payEftpos
        Me.btnEftpos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnEftpos.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEftpos.ForeColor = System.Drawing.Color.White
        Me.btnEftpos.Location = New System.Drawing.Point(849, 638)
        Me.btnEftpos.Name = "btnEftpos"
        Me.btnEftpos.Size = New System.Drawing.Size(76, 44)
        Me.btnEftpos.TabIndex = 5
        Me.btnEftpos.Text = "Eftpos"
        Me.btnEftpos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEftpos.UseVisualStyleBackColor = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1008, 686)
        Me.Controls.Add(Me.btnEditItem)
        Me.Controls.Add(Me.btn_up)
        Me.Controls.Add(Me.btnFirstPage)
        Me.Controls.Add(Me.btnNextPage)
        Me.Controls.Add(Me.btn_pro_35)
        Me.Controls.Add(Me.btn_pro_30)
        Me.Controls.Add(Me.btn_pro_25)
        Me.Controls.Add(Me.btn_pro_20)
        Me.Controls.Add(Me.btn_pro_15)
        Me.Controls.Add(Me.btn_pro_10)
        Me.Controls.Add(Me.btn_pro_5)
        Me.Controls.Add(Me.btn_pro_34)
        Me.Controls.Add(Me.btn_pro_33)
        Me.Controls.Add(Me.btn_pro_32)
        Me.Controls.Add(Me.btn_pro_31)
        Me.Controls.Add(Me.btn_pro_29)
        Me.Controls.Add(Me.btn_pro_28)
        Me.Controls.Add(Me.btn_pro_27)
        Me.Controls.Add(Me.btn_pro_26)
        Me.Controls.Add(Me.btn_pro_24)
        Me.Controls.Add(Me.btn_pro_23)
        Me.Controls.Add(Me.btn_pro_22)
        Me.Controls.Add(Me.btn_pro_21)
        Me.Controls.Add(Me.btn_pro_19)
        Me.Controls.Add(Me.btn_pro_18)
        Me.Controls.Add(Me.btn_pro_17)
        Me.Controls.Add(Me.btn_pro_16)
        Me.Controls.Add(Me.btn_pro_14)
        Me.Controls.Add(Me.btn_pro_13)
        Me.Controls.Add(Me.btn_pro_12)
        Me.Controls.Add(Me.btn_pro_11)
        Me.Controls.Add(Me.btn_pro_9)
        Me.Controls.Add(Me.btn_pro_8)
        Me.Controls.Add(Me.btn_pro_7)
        Me.Controls.Add(Me.btn_pro_6)
        Me.Controls.Add(Me.btn_pro_4)
        Me.Controls.Add(Me.btn_pro_3)
        Me.Controls.Add(Me.btn_pro_2)
        Me.Controls.Add(Me.btn_pro_1)
        Me.Controls.Add(Me.btn_cat_2)
        Me.Controls.Add(Me.btn_down)
        Me.Controls.Add(Me.btn_cat_6)
        Me.Controls.Add(Me.btn_cat_4)
        Me.Controls.Add(Me.btn_cat_5)
        Me.Controls.Add(Me.btn_cat_3)
        Me.Controls.Add(Me.btn_cat_1)
        Me.Controls.Add(Me.btnDelivery)
        Me.Controls.Add(Me.lnkCustomerStatement)
        Me.Controls.Add(Me.btnMyCustomer)
        Me.Controls.Add(Me.lblLoginName)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btnSelectTable)
        Me.Controls.Add(Me.pnlExtraButtons)
        Me.Controls.Add(Me.btnFloorMap)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.lblCartEmpty)
        Me.Controls.Add(Me.dgCart)
        Me.Controls.Add(Me.btnClearSale)
        Me.Controls.Add(Me.btnAddDiscount)
        Me.Controls.Add(Me.btnCash)
        Me.Controls.Add(Me.btnAccount)
        Me.Controls.Add(Me.btnEftpos)
        Me.Controls.Add(Me.txtAmountEntered)
        Me.Controls.Add(Me.txtChange)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtDiscount)
        Me.Controls.Add(Me.panelEmailTop)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Simply POS for Car Wash"
        Me.panelEmailTop.ResumeLayout(False)
        Me.panelEmailTop.PerformLayout()
        CType(Me.dgCart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlExtraButtons.ResumeLayout(False)
        Me.pnlExtraButtons.PerformLayout()
        CType(Me.dgRecentOrders, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
