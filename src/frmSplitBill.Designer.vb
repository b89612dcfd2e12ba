<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSplitBill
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSplitBill))
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.btn_Dot = New System.Windows.Forms.Button
        Me.btn_0 = New System.Windows.Forms.Button
        Me.btn_3 = New System.Windows.Forms.Button
        Me.btn_2 = New System.Windows.Forms.Button
        Me.btn_1 = New System.Windows.Forms.Button
        Me.btn_6 = New System.Windows.Forms.Button
        Me.btn_5 = New System.Windows.Forms.Button
        Me.btn_4 = New System.Windows.Forms.Button
        Me.btn_9 = New System.Windows.Forms.Button
        Me.btn_8 = New System.Windows.Forms.Button
        Me.btn_7 = New System.Windows.Forms.Button
        Me.txtAmountEntered = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.btnCash = New System.Windows.Forms.Button
        Me.btnEftpos = New System.Windows.Forms.Button
        Me.lblTotal = New System.Windows.Forms.Label
        Me.lbl1 = New System.Windows.Forms.Label
        Me.lbl2 = New System.Windows.Forms.Label
        Me.lbl3 = New System.Windows.Forms.Label
        Me.lblAlreadyPaid = New System.Windows.Forms.Label
        Me.lblRemaining = New System.Windows.Forms.Label
        Me.btnVisa = New System.Windows.Forms.Button
        Me.btnMastercard = New System.Windows.Forms.Button
        Me.btnAmex = New System.Windows.Forms.Button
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
        Me.btnCancel.Location = New System.Drawing.Point(476, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(62, 39)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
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
        Me.btnClear.Location = New System.Drawing.Point(33, 244)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(76, 43)
        Me.btnClear.TabIndex = 740
        Me.btnClear.UseVisualStyleBackColor = False
        '
        'btn_Dot
        '
        Me.btn_Dot.BackColor = System.Drawing.Color.DimGray
        Me.btn_Dot.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_Dot.FlatAppearance.BorderSize = 0
        Me.btn_Dot.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Dot.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Dot.ForeColor = System.Drawing.Color.White
        Me.btn_Dot.Location = New System.Drawing.Point(187, 244)
        Me.btn_Dot.Name = "btn_Dot"
        Me.btn_Dot.Size = New System.Drawing.Size(76, 43)
        Me.btn_Dot.TabIndex = 739
        Me.btn_Dot.Text = "."
        Me.btn_Dot.UseVisualStyleBackColor = False
        '
        'btn_0
        '
        Me.btn_0.BackColor = System.Drawing.Color.DimGray
        Me.btn_0.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_0.FlatAppearance.BorderSize = 0
        Me.btn_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_0.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_0.ForeColor = System.Drawing.Color.White
        Me.btn_0.Location = New System.Drawing.Point(110, 244)
        Me.btn_0.Name = "btn_0"
        Me.btn_0.Size = New System.Drawing.Size(76, 43)
        Me.btn_0.TabIndex = 738
        Me.btn_0.Text = "0"
        Me.btn_0.UseVisualStyleBackColor = False
        '
        'btn_3
        '
        Me.btn_3.BackColor = System.Drawing.Color.DimGray
        Me.btn_3.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_3.FlatAppearance.BorderSize = 0
        Me.btn_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_3.ForeColor = System.Drawing.Color.White
        Me.btn_3.Location = New System.Drawing.Point(187, 200)
        Me.btn_3.Name = "btn_3"
        Me.btn_3.Size = New System.Drawing.Size(76, 43)
        Me.btn_3.TabIndex = 737
        Me.btn_3.Text = "3"
        Me.btn_3.UseVisualStyleBackColor = False
        '
        'btn_2
        '
        Me.btn_2.BackColor = System.Drawing.Color.DimGray
        Me.btn_2.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_2.FlatAppearance.BorderSize = 0
        Me.btn_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_2.ForeColor = System.Drawing.Color.White
        Me.btn_2.Location = New System.Drawing.Point(110, 200)
        Me.btn_2.Name = "btn_2"
        Me.btn_2.Size = New System.Drawing.Size(76, 43)
        Me.btn_2.TabIndex = 736
        Me.btn_2.Text = "2"
        Me.btn_2.UseVisualStyleBackColor = False
        '
        'btn_1
        '
        Me.btn_1.BackColor = System.Drawing.Color.DimGray
        Me.btn_1.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_1.FlatAppearance.BorderSize = 0
        Me.btn_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_1.ForeColor = System.Drawing.Color.White
        Me.btn_1.Location = New System.Drawing.Point(33, 200)
        Me.btn_1.Name = "btn_1"
        Me.btn_1.Size = New System.Drawing.Size(76, 43)
        Me.btn_1.TabIndex = 735
        Me.btn_1.Text = "1"
        Me.btn_1.UseVisualStyleBackColor = False
        '
        'btn_6
        '
        Me.btn_6.BackColor = System.Drawing.Color.DimGray
        Me.btn_6.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_6.FlatAppearance.BorderSize = 0
        Me.btn_6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_6.ForeColor = System.Drawing.Color.White
        Me.btn_6.Location = New System.Drawing.Point(187, 156)
        Me.btn_6.Name = "btn_6"
        Me.btn_6.Size = New System.Drawing.Size(76, 43)
        Me.btn_6.TabIndex = 734
        Me.btn_6.Text = "6"
        Me.btn_6.UseVisualStyleBackColor = False
        '
        'btn_5
        '
        Me.btn_5.BackColor = System.Drawing.Color.DimGray
        Me.btn_5.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_5.FlatAppearance.BorderSize = 0
        Me.btn_5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_5.ForeColor = System.Drawing.Color.White
        Me.btn_5.Location = New System.Drawing.Point(110, 156)
        Me.btn_5.Name = "btn_5"
        Me.btn_5.Size = New System.Drawing.Size(76, 43)
        Me.btn_5.TabIndex = 733
        Me.btn_5.Text = "5"
        Me.btn_5.UseVisualStyleBackColor = False
        '
        'btn_4
        '
        Me.btn_4.BackColor = System.Drawing.Color.DimGray
        Me.btn_4.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_4.FlatAppearance.BorderSize = 0
        Me.btn_4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_4.ForeColor = System.Drawing.Color.White
        Me.btn_4.Location = New System.Drawing.Point(33, 156)
        Me.btn_4.Name = "btn_4"
        Me.btn_4.Size = New System.Drawing.Size(76, 43)
        Me.btn_4.TabIndex = 732
        Me.btn_4.Text = "4"
        Me.btn_4.UseVisualStyleBackColor = False
        '
        'btn_9
        '
        Me.btn_9.BackColor = System.Drawing.Color.DimGray
        Me.btn_9.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_9.FlatAppearance.BorderSize = 0
        Me.btn_9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_9.ForeColor = System.Drawing.Color.White
        Me.btn_9.Location = New System.Drawing.Point(187, 112)
        Me.btn_9.Name = "btn_9"
        Me.btn_9.Size = New System.Drawing.Size(76, 43)
        Me.btn_9.TabIndex = 731
        Me.btn_9.Text = "9"
        Me.btn_9.UseVisualStyleBackColor = False
        '
        'btn_8
        '
        Me.btn_8.BackColor = System.Drawing.Color.DimGray
        Me.btn_8.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_8.FlatAppearance.BorderSize = 0
        Me.btn_8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_8.ForeColor = System.Drawing.Color.White
        Me.btn_8.Location = New System.Drawing.Point(110, 112)
        Me.btn_8.Name = "btn_8"
        Me.btn_8.Size = New System.Drawing.Size(76, 43)
        Me.btn_8.TabIndex = 730
        Me.btn_8.Text = "8"
        Me.btn_8.UseVisualStyleBackColor = False
        '
        'btn_7
        '
        Me.btn_7.BackColor = System.Drawing.Color.DimGray
        Me.btn_7.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_7.FlatAppearance.BorderSize = 0
        Me.btn_7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_7.ForeColor = System.Drawing.Color.White
        Me.btn_7.Location = New System.Drawing.Point(33, 112)
        Me.btn_7.Name = "btn_7"
        Me.btn_7.Size = New System.Drawing.Size(76, 43)
        Me.btn_7.TabIndex = 729
        Me.btn_7.Text = "7"
        Me.btn_7.UseVisualStyleBackColor = False
        '
        'txtAmountEntered
        '
        Me.txtAmountEntered.BackColor = System.Drawing.Color.White
        Me.txtAmountEntered.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmountEntered.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmountEntered.Location = New System.Drawing.Point(132, 293)
        Me.txtAmountEntered.Name = "txtAmountEntered"
        Me.txtAmountEntered.ReadOnly = True
        Me.txtAmountEntered.Size = New System.Drawing.Size(131, 35)
        Me.txtAmountEntered.TabIndex = 743
        Me.txtAmountEntered.Text = "$0.00"
        Me.txtAmountEntered.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(71, 297)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(53, 17)
        Me.Label27.TabIndex = 746
        Me.Label27.Text = "Amount"
        '
        'btnCash
        '
        Me.btnCash.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.btnCash.BackgroundImage = My.Resources.Resources.payCash
        Me.btnCash.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCash.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCash.ForeColor = System.Drawing.Color.White
        Me.btnCash.Location = New System.Drawing.Point(308, 91)
        Me.btnCash.Name = "btnCash"
        Me.btnCash.Size = New System.Drawing.Size(230, 44)
        Me.btnCash.TabIndex = 748
        Me.btnCash.Text = "Cash"
        Me.btnCash.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCash.UseVisualStyleBackColor = False
        '
        'btnEftpos
        '
        Me.btnEftpos.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.btnEftpos.BackgroundImage = My.Resources.Resources.payEftpos
        Me.btnEftpos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnEftpos.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEftpos.ForeColor = System.Drawing.Color.White
        Me.btnEftpos.Location = New System.Drawing.Point(309, 138)
        Me.btnEftpos.Name = "btnEftpos"
        Me.btnEftpos.Size = New System.Drawing.Size(229, 44)
        Me.btnEftpos.TabIndex = 747
        Me.btnEftpos.Text = "Eftpos"
        Me.btnEftpos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEftpos.UseVisualStyleBackColor = False
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.BackColor = System.Drawing.Color.Transparent
        Me.lblTotal.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.lblTotal.Location = New System.Drawing.Point(129, 23)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(39, 17)
        Me.lblTotal.TabIndex = 750
        Me.lblTotal.Text = "$0.00"
        '
        'lbl1
        '
        Me.lbl1.AutoSize = True
        Me.lbl1.BackColor = System.Drawing.Color.Transparent
        Me.lbl1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1.ForeColor = System.Drawing.Color.White
        Me.lbl1.Location = New System.Drawing.Point(33, 23)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(79, 17)
        Me.lbl1.TabIndex = 749
        Me.lbl1.Text = "Order Total:"
        '
        'lbl2
        '
        Me.lbl2.AutoSize = True
        Me.lbl2.BackColor = System.Drawing.Color.Transparent
        Me.lbl2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2.ForeColor = System.Drawing.Color.White
        Me.lbl2.Location = New System.Drawing.Point(33, 49)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(72, 17)
        Me.lbl2.TabIndex = 751
        Me.lbl2.Text = "Remaining:"
        '
        'lbl3
        '
        Me.lbl3.AutoSize = True
        Me.lbl3.BackColor = System.Drawing.Color.Transparent
        Me.lbl3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3.ForeColor = System.Drawing.Color.White
        Me.lbl3.Location = New System.Drawing.Point(33, 76)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Size = New System.Drawing.Size(85, 17)
        Me.lbl3.TabIndex = 753
        Me.lbl3.Text = "Already paid:"
        '
        'lblAlreadyPaid
        '
        Me.lblAlreadyPaid.AutoSize = True
        Me.lblAlreadyPaid.BackColor = System.Drawing.Color.Transparent
        Me.lblAlreadyPaid.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlreadyPaid.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.lblAlreadyPaid.Location = New System.Drawing.Point(129, 76)
        Me.lblAlreadyPaid.Name = "lblAlreadyPaid"
        Me.lblAlreadyPaid.Size = New System.Drawing.Size(39, 17)
        Me.lblAlreadyPaid.TabIndex = 754
        Me.lblAlreadyPaid.Text = "$0.00"
        '
        'lblRemaining
        '
        Me.lblRemaining.AutoSize = True
        Me.lblRemaining.BackColor = System.Drawing.Color.Transparent
        Me.lblRemaining.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemaining.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.lblRemaining.Location = New System.Drawing.Point(129, 49)
        Me.lblRemaining.Name = "lblRemaining"
        Me.lblRemaining.Size = New System.Drawing.Size(39, 17)
        Me.lblRemaining.TabIndex = 752
        Me.lblRemaining.Text = "$0.00"
        '
        'btnVisa
        '
        Me.btnVisa.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.btnVisa.BackgroundImage = My.Resources.Resources.payCash
        Me.btnVisa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnVisa.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVisa.ForeColor = System.Drawing.Color.White
        Me.btnVisa.Location = New System.Drawing.Point(309, 188)
        Me.btnVisa.Name = "btnVisa"
        Me.btnVisa.Size = New System.Drawing.Size(230, 44)
        Me.btnVisa.TabIndex = 756
        Me.btnVisa.Text = "VISA"
        Me.btnVisa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnVisa.UseVisualStyleBackColor = False
        '
        'btnMastercard
        '
        Me.btnMastercard.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.btnMastercard.BackgroundImage = My.Resources.Resources.payEftpos
        Me.btnMastercard.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnMastercard.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMastercard.ForeColor = System.Drawing.Color.White
        Me.btnMastercard.Location = New System.Drawing.Point(310, 235)
        Me.btnMastercard.Name = "btnMastercard"
        Me.btnMastercard.Size = New System.Drawing.Size(229, 44)
        Me.btnMastercard.TabIndex = 755
        Me.btnMastercard.Text = "MASTERCARD"
        Me.btnMastercard.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMastercard.UseVisualStyleBackColor = False
        '
        'btnAmex
        '
        Me.btnAmex.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.btnAmex.BackgroundImage = My.Resources.Resources.payEftpos
        Me.btnAmex.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAmex.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAmex.ForeColor = System.Drawing.Color.White
        Me.btnAmex.Location = New System.Drawing.Point(310, 282)
        Me.btnAmex.Name = "btnAmex"
        Me.btnAmex.Size = New System.Drawing.Size(229, 44)
        Me.btnAmex.TabIndex = 757
        Me.btnAmex.Text = "AMEX"
        Me.btnAmex.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAmex.UseVisualStyleBackColor = False
        '
        'frmSplitBill
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(559, 338)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAmex)
        Me.Controls.Add(Me.btnVisa)
        Me.Controls.Add(Me.btnMastercard)
        Me.Controls.Add(Me.lblAlreadyPaid)
        Me.Controls.Add(Me.lbl3)
        Me.Controls.Add(Me.lblRemaining)
        Me.Controls.Add(Me.lbl2)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.lbl1)
        Me.Controls.Add(Me.btnCash)
        Me.Controls.Add(Me.btnEftpos)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtAmountEntered)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btn_Dot)
        Me.Controls.Add(Me.btn_0)
        Me.Controls.Add(Me.btn_3)
        Me.Controls.Add(Me.btn_2)
        Me.Controls.Add(Me.btn_1)
        Me.Controls.Add(Me.btn_6)
        Me.Controls.Add(Me.btn_5)
        Me.Controls.Add(Me.btn_4)
        Me.Controls.Add(Me.btn_9)
        Me.Controls.Add(Me.btn_8)
        Me.Controls.Add(Me.btn_7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmSplitBill"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Split Bill | Simply POS for Car Wash"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btn_Dot As System.Windows.Forms.Button
    Friend WithEvents btn_0 As System.Windows.Forms.Button
    Friend WithEvents btn_3 As System.Windows.Forms.Button
    Friend WithEvents btn_2 As System.Windows.Forms.Button
    Friend WithEvents btn_1 As System.Windows.Forms.Button
    Friend WithEvents btn_6 As System.Windows.Forms.Button
    Friend WithEvents btn_5 As System.Windows.Forms.Button
    Friend WithEvents btn_4 As System.Windows.Forms.Button
    Friend WithEvents btn_9 As System.Windows.Forms.Button
    Friend WithEvents btn_8 As System.Windows.Forms.Button
    Friend WithEvents btn_7 As System.Windows.Forms.Button
    Friend WithEvents txtAmountEntered As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents btnCash As System.Windows.Forms.Button
    Friend WithEvents btnEftpos As System.Windows.Forms.Button
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents lbl3 As System.Windows.Forms.Label
    Friend WithEvents lblAlreadyPaid As System.Windows.Forms.Label
    Friend WithEvents lblRemaining As System.Windows.Forms.Label
    Friend WithEvents btnVisa As System.Windows.Forms.Button
    Friend WithEvents btnMastercard As System.Windows.Forms.Button
    Friend WithEvents btnAmex As System.Windows.Forms.Button
End Class
