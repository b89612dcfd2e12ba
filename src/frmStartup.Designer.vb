<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStartup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStartup))
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.pnlLeft2 = New System.Windows.Forms.Panel()
        Me.btn2 = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.pnl1 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.t_phone = New System.Windows.Forms.TextBox()
        Me.t_address = New System.Windows.Forms.TextBox()
        Me.t_abn = New System.Windows.Forms.TextBox()
        Me.t_businessName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.pnlLeft1 = New System.Windows.Forms.Panel()
        Me.btn1 = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.pnlLeft3 = New System.Windows.Forms.Panel()
        Me.btn3 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.pnlLeft4 = New System.Windows.Forms.Panel()
        Me.btn4 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.pnlLeft5 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.pnl2 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chk3_2 = New System.Windows.Forms.CheckBox()
        Me.chk2_1 = New System.Windows.Forms.CheckBox()
        Me.chk3_1 = New System.Windows.Forms.CheckBox()
        Me.chk2_2 = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.pnl3 = New System.Windows.Forms.Panel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.t_name = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.pnl4 = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.pnlLeft2.SuspendLayout()
        Me.pnl1.SuspendLayout()
        Me.pnlLeft1.SuspendLayout()
        Me.pnlLeft3.SuspendLayout()
        Me.pnlLeft4.SuspendLayout()
        Me.pnlLeft5.SuspendLayout()
        Me.pnl2.SuspendLayout()
        Me.pnl3.SuspendLayout()
        Me.pnl4.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.DimGray
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnCancel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btnCancel.FlatAppearance.BorderSize = 2
        Me.btnCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btnCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.Transparent
        Me.btnCancel.Location = New System.Drawing.Point(299, 270)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(131, 39)
        Me.btnCancel.TabIndex = 14
        Me.btnCancel.Text = "&Exit"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnNext
        '
        Me.btnNext.BackColor = System.Drawing.Color.Transparent
        Me.btnNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnNext.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btnNext.FlatAppearance.BorderSize = 2
        Me.btnNext.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btnNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNext.ForeColor = System.Drawing.Color.Transparent
        Me.btnNext.Location = New System.Drawing.Point(459, 270)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(238, 39)
        Me.btnNext.TabIndex = 13
        Me.btnNext.Text = "N&ext"
        Me.btnNext.UseVisualStyleBackColor = False
        '
        'pnlLeft2
        '
        Me.pnlLeft2.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.pnlLeft2.Controls.Add(Me.btn2)
        Me.pnlLeft2.Controls.Add(Me.Label19)
        Me.pnlLeft2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.pnlLeft2.Location = New System.Drawing.Point(26, 79)
        Me.pnlLeft2.Name = "pnlLeft2"
        Me.pnlLeft2.Size = New System.Drawing.Size(154, 28)
        Me.pnlLeft2.TabIndex = 723
        '
        'btn2
        '
        Me.btn2.BackColor = System.Drawing.Color.Transparent
        Me.btn2.BackgroundImage = My.Resources.Resources.selectIcon
        Me.btn2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn2.ForeColor = System.Drawing.Color.Transparent
        Me.btn2.Location = New System.Drawing.Point(117, 5)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(20, 20)
        Me.btn2.TabIndex = 727
        Me.btn2.UseVisualStyleBackColor = False
        Me.btn2.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(17, 5)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(90, 15)
        Me.Label19.TabIndex = 67
        Me.Label19.Text = "Business Details"
        '
        'pnl1
        '
        Me.pnl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.pnl1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnl1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl1.Controls.Add(Me.Button1)
        Me.pnl1.Controls.Add(Me.Label8)
        Me.pnl1.Controls.Add(Me.t_phone)
        Me.pnl1.Controls.Add(Me.t_address)
        Me.pnl1.Controls.Add(Me.t_abn)
        Me.pnl1.Controls.Add(Me.t_businessName)
        Me.pnl1.Controls.Add(Me.Label3)
        Me.pnl1.Controls.Add(Me.Label2)
        Me.pnl1.Controls.Add(Me.Label1)
        Me.pnl1.Controls.Add(Me.lbl1)
        Me.pnl1.Location = New System.Drawing.Point(180, 50)
        Me.pnl1.Name = "pnl1"
        Me.pnl1.Size = New System.Drawing.Size(517, 207)
        Me.pnl1.TabIndex = 722
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.BackgroundImage = My.Resources.Resources.attention
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Transparent
        Me.Button1.Location = New System.Drawing.Point(29, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(30, 30)
        Me.Button1.TabIndex = 728
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(64, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(303, 20)
        Me.Label8.TabIndex = 727
        Me.Label8.Text = "This information will appear on your invoice."
        '
        't_phone
        '
        Me.t_phone.BackColor = System.Drawing.Color.DimGray
        Me.t_phone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_phone.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_phone.ForeColor = System.Drawing.Color.White
        Me.t_phone.Location = New System.Drawing.Point(159, 157)
        Me.t_phone.Name = "t_phone"
        Me.t_phone.Size = New System.Drawing.Size(321, 25)
        Me.t_phone.TabIndex = 3
        '
        't_address
        '
        Me.t_address.BackColor = System.Drawing.Color.DimGray
        Me.t_address.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_address.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_address.ForeColor = System.Drawing.Color.White
        Me.t_address.Location = New System.Drawing.Point(159, 117)
        Me.t_address.Name = "t_address"
        Me.t_address.Size = New System.Drawing.Size(321, 25)
        Me.t_address.TabIndex = 2
        '
        't_abn
        '
        Me.t_abn.BackColor = System.Drawing.Color.DimGray
        Me.t_abn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_abn.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_abn.ForeColor = System.Drawing.Color.White
        Me.t_abn.Location = New System.Drawing.Point(159, 78)
        Me.t_abn.Name = "t_abn"
        Me.t_abn.Size = New System.Drawing.Size(321, 25)
        Me.t_abn.TabIndex = 1
        '
        't_businessName
        '
        Me.t_businessName.BackColor = System.Drawing.Color.DimGray
        Me.t_businessName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_businessName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_businessName.ForeColor = System.Drawing.Color.White
        Me.t_businessName.Location = New System.Drawing.Point(159, 40)
        Me.t_businessName.Name = "t_businessName"
        Me.t_businessName.Size = New System.Drawing.Size(321, 25)
        Me.t_businessName.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(25, 163)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 17)
        Me.Label3.TabIndex = 726
        Me.Label3.Text = "Phone"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(25, 123)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 17)
        Me.Label2.TabIndex = 725
        Me.Label2.Text = "Full Address"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(25, 83)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 17)
        Me.Label1.TabIndex = 724
        Me.Label1.Text = "ABN"
        '
        'lbl1
        '
        Me.lbl1.AutoSize = True
        Me.lbl1.BackColor = System.Drawing.Color.Transparent
        Me.lbl1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1.ForeColor = System.Drawing.Color.White
        Me.lbl1.Location = New System.Drawing.Point(25, 46)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(96, 17)
        Me.lbl1.TabIndex = 723
        Me.lbl1.Text = "Business Name"
        '
        'pnlLeft1
        '
        Me.pnlLeft1.BackColor = System.Drawing.Color.DimGray
        Me.pnlLeft1.Controls.Add(Me.btn1)
        Me.pnlLeft1.Controls.Add(Me.Label24)
        Me.pnlLeft1.Location = New System.Drawing.Point(26, 50)
        Me.pnlLeft1.Name = "pnlLeft1"
        Me.pnlLeft1.Size = New System.Drawing.Size(154, 28)
        Me.pnlLeft1.TabIndex = 721
        '
        'btn1
        '
        Me.btn1.BackColor = System.Drawing.Color.Transparent
        Me.btn1.BackgroundImage = My.Resources.Resources.selectIcon
        Me.btn1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn1.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btn1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btn1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn1.ForeColor = System.Drawing.Color.Transparent
        Me.btn1.Location = New System.Drawing.Point(117, 3)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(20, 20)
        Me.btn1.TabIndex = 726
        Me.btn1.UseVisualStyleBackColor = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(16, 5)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(89, 15)
        Me.Label24.TabIndex = 67
        Me.Label24.Text = "Creating Tables"
        '
        'pnlLeft3
        '
        Me.pnlLeft3.BackColor = System.Drawing.Color.DimGray
        Me.pnlLeft3.Controls.Add(Me.btn3)
        Me.pnlLeft3.Controls.Add(Me.Label4)
        Me.pnlLeft3.Location = New System.Drawing.Point(26, 108)
        Me.pnlLeft3.Name = "pnlLeft3"
        Me.pnlLeft3.Size = New System.Drawing.Size(154, 28)
        Me.pnlLeft3.TabIndex = 724
        '
        'btn3
        '
        Me.btn3.BackColor = System.Drawing.Color.Transparent
        Me.btn3.BackgroundImage = My.Resources.Resources.selectIcon
        Me.btn3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn3.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btn3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btn3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn3.ForeColor = System.Drawing.Color.Transparent
        Me.btn3.Location = New System.Drawing.Point(117, 3)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(20, 20)
        Me.btn3.TabIndex = 728
        Me.btn3.UseVisualStyleBackColor = False
        Me.btn3.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(16, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 15)
        Me.Label4.TabIndex = 67
        Me.Label4.Text = "Options"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(23, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(241, 17)
        Me.Label5.TabIndex = 725
        Me.Label5.Text = "Let's Setup your Simply POS Software!"
        '
        'pnlLeft4
        '
        Me.pnlLeft4.BackColor = System.Drawing.Color.DimGray
        Me.pnlLeft4.Controls.Add(Me.btn4)
        Me.pnlLeft4.Controls.Add(Me.Label6)
        Me.pnlLeft4.Location = New System.Drawing.Point(26, 137)
        Me.pnlLeft4.Name = "pnlLeft4"
        Me.pnlLeft4.Size = New System.Drawing.Size(154, 28)
        Me.pnlLeft4.TabIndex = 726
        '
        'btn4
        '
        Me.btn4.BackColor = System.Drawing.Color.Transparent
        Me.btn4.BackgroundImage = My.Resources.Resources.selectIcon
        Me.btn4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn4.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btn4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btn4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn4.ForeColor = System.Drawing.Color.Transparent
        Me.btn4.Location = New System.Drawing.Point(117, 4)
        Me.btn4.Name = "btn4"
        Me.btn4.Size = New System.Drawing.Size(20, 20)
        Me.btn4.TabIndex = 729
        Me.btn4.UseVisualStyleBackColor = False
        Me.btn4.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(16, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 15)
        Me.Label6.TabIndex = 67
        Me.Label6.Text = "Add 1 Staff"
        '
        'pnlLeft5
        '
        Me.pnlLeft5.BackColor = System.Drawing.Color.DimGray
        Me.pnlLeft5.Controls.Add(Me.Label7)
        Me.pnlLeft5.Location = New System.Drawing.Point(26, 166)
        Me.pnlLeft5.Name = "pnlLeft5"
        Me.pnlLeft5.Size = New System.Drawing.Size(154, 28)
        Me.pnlLeft5.TabIndex = 727
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(16, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(94, 15)
        Me.Label7.TabIndex = 67
        Me.Label7.Text = "Create Password"
        '
        'pnl2
        '
        Me.pnl2.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.pnl2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnl2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl2.Controls.Add(Me.Label10)
        Me.pnl2.Controls.Add(Me.chk3_2)
        Me.pnl2.Controls.Add(Me.chk2_1)
        Me.pnl2.Controls.Add(Me.chk3_1)
        Me.pnl2.Controls.Add(Me.chk2_2)
        Me.pnl2.Controls.Add(Me.Label11)
        Me.pnl2.Controls.Add(Me.Button2)
        Me.pnl2.Controls.Add(Me.Label9)
        Me.pnl2.Location = New System.Drawing.Point(180, 50)
        Me.pnl2.Name = "pnl2"
        Me.pnl2.Size = New System.Drawing.Size(517, 207)
        Me.pnl2.TabIndex = 728
        Me.pnl2.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(21, 47)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(99, 17)
        Me.Label10.TabIndex = 733
        Me.Label10.Text = "Stock Reminder"
        '
        'chk3_2
        '
        Me.chk3_2.AutoSize = True
        Me.chk3_2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk3_2.ForeColor = System.Drawing.Color.White
        Me.chk3_2.Location = New System.Drawing.Point(245, 85)
        Me.chk3_2.Name = "chk3_2"
        Me.chk3_2.Size = New System.Drawing.Size(49, 21)
        Me.chk3_2.TabIndex = 8
        Me.chk3_2.Text = "OFF"
        Me.chk3_2.UseVisualStyleBackColor = True
        '
        'chk2_1
        '
        Me.chk2_1.AutoSize = True
        Me.chk2_1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk2_1.ForeColor = System.Drawing.Color.White
        Me.chk2_1.Location = New System.Drawing.Point(185, 43)
        Me.chk2_1.Name = "chk2_1"
        Me.chk2_1.Size = New System.Drawing.Size(47, 21)
        Me.chk2_1.TabIndex = 5
        Me.chk2_1.Text = "ON"
        Me.chk2_1.UseVisualStyleBackColor = True
        '
        'chk3_1
        '
        Me.chk3_1.AutoSize = True
        Me.chk3_1.Checked = True
        Me.chk3_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk3_1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk3_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.chk3_1.Location = New System.Drawing.Point(185, 85)
        Me.chk3_1.Name = "chk3_1"
        Me.chk3_1.Size = New System.Drawing.Size(47, 21)
        Me.chk3_1.TabIndex = 7
        Me.chk3_1.Text = "ON"
        Me.chk3_1.UseVisualStyleBackColor = True
        '
        'chk2_2
        '
        Me.chk2_2.AutoSize = True
        Me.chk2_2.Checked = True
        Me.chk2_2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk2_2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk2_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.chk2_2.Location = New System.Drawing.Point(245, 43)
        Me.chk2_2.Name = "chk2_2"
        Me.chk2_2.Size = New System.Drawing.Size(49, 21)
        Me.chk2_2.TabIndex = 6
        Me.chk2_2.Text = "OFF"
        Me.chk2_2.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(21, 86)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 17)
        Me.Label11.TabIndex = 734
        Me.Label11.Text = "Out of Stock"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.BackgroundImage = My.Resources.Resources.attention
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Transparent
        Me.Button2.Location = New System.Drawing.Point(29, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(30, 30)
        Me.Button2.TabIndex = 728
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(64, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(237, 20)
        Me.Label9.TabIndex = 727
        Me.Label9.Text = "You can change these option later."
        '
        'pnl3
        '
        Me.pnl3.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.pnl3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnl3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl3.Controls.Add(Me.Label20)
        Me.pnl3.Controls.Add(Me.Label18)
        Me.pnl3.Controls.Add(Me.Button3)
        Me.pnl3.Controls.Add(Me.Label16)
        Me.pnl3.Controls.Add(Me.t_name)
        Me.pnl3.Controls.Add(Me.Label14)
        Me.pnl3.Location = New System.Drawing.Point(180, 50)
        Me.pnl3.Name = "pnl3"
        Me.pnl3.Size = New System.Drawing.Size(517, 207)
        Me.pnl3.TabIndex = 729
        Me.pnl3.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Red
        Me.Label20.Location = New System.Drawing.Point(134, 81)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(16, 18)
        Me.Label20.TabIndex = 736
        Me.Label20.Text = "0"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(21, 81)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(92, 16)
        Me.Label18.TabIndex = 735
        Me.Label18.Text = "Login User ID:"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        Me.Button3.BackgroundImage = My.Resources.Resources.attention
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Transparent
        Me.Button3.Location = New System.Drawing.Point(29, 0)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(30, 30)
        Me.Button3.TabIndex = 728
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(64, 9)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(320, 20)
        Me.Label16.TabIndex = 727
        Me.Label16.Text = "You can edit or remove this staff member later."
        '
        't_name
        '
        Me.t_name.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(135, Byte), Integer))
        Me.t_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_name.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_name.ForeColor = System.Drawing.Color.White
        Me.t_name.Location = New System.Drawing.Point(134, 43)
        Me.t_name.Name = "t_name"
        Me.t_name.Size = New System.Drawing.Size(207, 27)
        Me.t_name.TabIndex = 10
        Me.t_name.Text = "Your name"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(18, 48)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(73, 17)
        Me.Label14.TabIndex = 732
        Me.Label14.Text = "Staff Name"
        '
        'pnl4
        '
        Me.pnl4.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.pnl4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnl4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl4.Controls.Add(Me.Label21)
        Me.pnl4.Controls.Add(Me.Label13)
        Me.pnl4.Controls.Add(Me.Label17)
        Me.pnl4.Location = New System.Drawing.Point(180, 50)
        Me.pnl4.Name = "pnl4"
        Me.pnl4.Size = New System.Drawing.Size(517, 207)
        Me.pnl4.TabIndex = 730
        Me.pnl4.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Silver
        Me.Label21.Location = New System.Drawing.Point(265, 131)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(68, 15)
        Me.Label21.TabIndex = 739
        Me.Label21.Text = "Remember:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(264, 147)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(221, 30)
        Me.Label13.TabIndex = 738
        Me.Label13.Text = "- You login user ID is 0." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- Th" & _
            "ere's a user manual available online. "
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(29, 28)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(222, 21)
        Me.Label17.TabIndex = 737
        Me.Label17.Text = "Congratulations! You're all set."
        '
        'frmStartup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(725, 324)
        Me.Controls.Add(Me.pnl4)
        Me.Controls.Add(Me.pnl3)
        Me.Controls.Add(Me.pnl2)
        Me.Controls.Add(Me.pnlLeft5)
        Me.Controls.Add(Me.pnlLeft4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.pnlLeft3)
        Me.Controls.Add(Me.pnlLeft2)
        Me.Controls.Add(Me.pnl1)
        Me.Controls.Add(Me.pnlLeft1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnNext)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmStartup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Setting up Simply POS for Car Wash"
        Me.pnlLeft2.ResumeLayout(False)
        Me.pnlLeft2.PerformLayout()
        Me.pnl1.ResumeLayout(False)
        Me.pnl1.PerformLayout()
        Me.pnlLeft1.ResumeLayout(False)
        Me.pnlLeft1.PerformLayout()
        Me.pnlLeft3.ResumeLayout(False)
        Me.pnlLeft3.PerformLayout()
        Me.pnlLeft4.ResumeLayout(False)
        Me.pnlLeft4.PerformLayout()
        Me.pnlLeft5.ResumeLayout(False)
        Me.pnlLeft5.PerformLayout()
        Me.pnl2.ResumeLayout(False)
        Me.pnl2.PerformLayout()
        Me.pnl3.ResumeLayout(False)
        Me.pnl3.PerformLayout()
        Me.pnl4.ResumeLayout(False)
        Me.pnl4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents pnlLeft2 As System.Windows.Forms.Panel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents pnl1 As System.Windows.Forms.Panel
    Friend WithEvents pnlLeft1 As System.Windows.Forms.Panel
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents t_phone As System.Windows.Forms.TextBox
    Friend WithEvents t_address As System.Windows.Forms.TextBox
    Friend WithEvents t_abn As System.Windows.Forms.TextBox
    Friend WithEvents t_businessName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents pnlLeft3 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btn1 As System.Windows.Forms.Button
    Friend WithEvents pnlLeft4 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents pnlLeft5 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents pnl2 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btn2 As System.Windows.Forms.Button
    Friend WithEvents btn3 As System.Windows.Forms.Button
    Friend WithEvents btn4 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents chk3_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk2_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chk3_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chk2_2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents pnl3 As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents t_name As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents pnl4 As System.Windows.Forms.Panel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
End Class
