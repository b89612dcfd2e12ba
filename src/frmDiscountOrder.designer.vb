<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDiscountOrder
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
		Dim resources as System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDiscountOrder))
		Me.btn_3 = New System.Windows.Forms.Button
		Me.btn_2 = New System.Windows.Forms.Button
		Me.btn_1 = New System.Windows.Forms.Button
		Me.btn_15 = New System.Windows.Forms.Button
		Me.btn_10 = New System.Windows.Forms.Button
		Me.btn_5 = New System.Windows.Forms.Button
		Me.btn_50 = New System.Windows.Forms.Button
		Me.btn_25 = New System.Windows.Forms.Button
		Me.btn_20 = New System.Windows.Forms.Button
		Me.lblOrder = New System.Windows.Forms.Label
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.btnCancel = New System.Windows.Forms.Button
		Me.btnApply = New System.Windows.Forms.Button
		Me.t_discount = New System.Windows.Forms.TextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.btnPlus = New System.Windows.Forms.Button
		Me.btnMinus = New System.Windows.Forms.Button
		Me.Panel1.SuspendLayout
		Me.SuspendLayout
		'
		'btn_3
		'
		Me.btn_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(51,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(153,Byte),Integer))
		Me.btn_3.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
		Me.btn_3.FlatAppearance.BorderSize = 0
		Me.btn_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btn_3.Font = New System.Drawing.Font("Segoe UI", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.btn_3.ForeColor = System.Drawing.Color.White
		Me.btn_3.Location = New System.Drawing.Point(178, 129)
		Me.btn_3.Name = "btn_3"
		Me.btn_3.Size = New System.Drawing.Size(76, 43)
		Me.btn_3.TabIndex = 737
		Me.btn_3.Text = "3%"
		Me.btn_3.UseVisualStyleBackColor = false
		'
		'btn_2
		'
		Me.btn_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(51,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(153,Byte),Integer))
		Me.btn_2.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
		Me.btn_2.FlatAppearance.BorderSize = 0
		Me.btn_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btn_2.Font = New System.Drawing.Font("Segoe UI", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.btn_2.ForeColor = System.Drawing.Color.White
		Me.btn_2.Location = New System.Drawing.Point(101, 129)
		Me.btn_2.Name = "btn_2"
		Me.btn_2.Size = New System.Drawing.Size(76, 43)
		Me.btn_2.TabIndex = 736
		Me.btn_2.Text = "2%"
		Me.btn_2.UseVisualStyleBackColor = false
		'
		'btn_1
		'
		Me.btn_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(51,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(153,Byte),Integer))
		Me.btn_1.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
		Me.btn_1.FlatAppearance.BorderSize = 0
		Me.btn_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btn_1.Font = New System.Drawing.Font("Segoe UI", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.btn_1.ForeColor = System.Drawing.Color.White
		Me.btn_1.Location = New System.Drawing.Point(24, 129)
		Me.btn_1.Name = "btn_1"
		Me.btn_1.Size = New System.Drawing.Size(76, 43)
		Me.btn_1.TabIndex = 735
		Me.btn_1.Text = "1%"
		Me.btn_1.UseVisualStyleBackColor = false
		'
		'btn_15
		'
		Me.btn_15.BackColor = System.Drawing.Color.FromArgb(CType(CType(51,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(153,Byte),Integer))
		Me.btn_15.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
		Me.btn_15.FlatAppearance.BorderSize = 0
		Me.btn_15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btn_15.Font = New System.Drawing.Font("Segoe UI", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.btn_15.ForeColor = System.Drawing.Color.White
		Me.btn_15.Location = New System.Drawing.Point(178, 173)
		Me.btn_15.Name = "btn_15"
		Me.btn_15.Size = New System.Drawing.Size(76, 43)
		Me.btn_15.TabIndex = 734
		Me.btn_15.Text = "15%"
		Me.btn_15.UseVisualStyleBackColor = false
		'
		'btn_10
		'
		Me.btn_10.BackColor = System.Drawing.Color.FromArgb(CType(CType(51,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(153,Byte),Integer))
		Me.btn_10.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
		Me.btn_10.FlatAppearance.BorderSize = 0
		Me.btn_10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btn_10.Font = New System.Drawing.Font("Segoe UI", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.btn_10.ForeColor = System.Drawing.Color.White
		Me.btn_10.Location = New System.Drawing.Point(101, 173)
		Me.btn_10.Name = "btn_10"
		Me.btn_10.Size = New System.Drawing.Size(76, 43)
		Me.btn_10.TabIndex = 733
		Me.btn_10.Text = "10%"
		Me.btn_10.UseVisualStyleBackColor = false
		'
		'btn_5
		'
		Me.btn_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(51,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(153,Byte),Integer))
		Me.btn_5.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
		Me.btn_5.FlatAppearance.BorderSize = 0
		Me.btn_5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btn_5.Font = New System.Drawing.Font("Segoe UI", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.btn_5.ForeColor = System.Drawing.Color.White
		Me.btn_5.Location = New System.Drawing.Point(24, 173)
		Me.btn_5.Name = "btn_5"
		Me.btn_5.Size = New System.Drawing.Size(76, 43)
		Me.btn_5.TabIndex = 732
		Me.btn_5.Text = "5%"
		Me.btn_5.UseVisualStyleBackColor = false
		'
		'btn_50
		'
		Me.btn_50.BackColor = System.Drawing.Color.FromArgb(CType(CType(51,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(153,Byte),Integer))
		Me.btn_50.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
		Me.btn_50.FlatAppearance.BorderSize = 0
		Me.btn_50.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btn_50.Font = New System.Drawing.Font("Segoe UI", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.btn_50.ForeColor = System.Drawing.Color.White
		Me.btn_50.Location = New System.Drawing.Point(178, 217)
		Me.btn_50.Name = "btn_50"
		Me.btn_50.Size = New System.Drawing.Size(76, 43)
		Me.btn_50.TabIndex = 731
		Me.btn_50.Text = "50%"
		Me.btn_50.UseVisualStyleBackColor = false
		'
		'btn_25
		'
		Me.btn_25.BackColor = System.Drawing.Color.FromArgb(CType(CType(51,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(153,Byte),Integer))
		Me.btn_25.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
		Me.btn_25.FlatAppearance.BorderSize = 0
		Me.btn_25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btn_25.Font = New System.Drawing.Font("Segoe UI", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.btn_25.ForeColor = System.Drawing.Color.White
		Me.btn_25.Location = New System.Drawing.Point(101, 217)
		Me.btn_25.Name = "btn_25"
		Me.btn_25.Size = New System.Drawing.Size(76, 43)
		Me.btn_25.TabIndex = 730
		Me.btn_25.Text = "25%"
		Me.btn_25.UseVisualStyleBackColor = false
		'
		'btn_20
		'
		Me.btn_20.BackColor = System.Drawing.Color.FromArgb(CType(CType(51,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(153,Byte),Integer))
		Me.btn_20.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
		Me.btn_20.FlatAppearance.BorderSize = 0
		Me.btn_20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btn_20.Font = New System.Drawing.Font("Segoe UI", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.btn_20.ForeColor = System.Drawing.Color.White
		Me.btn_20.Location = New System.Drawing.Point(24, 217)
		Me.btn_20.Name = "btn_20"
		Me.btn_20.Size = New System.Drawing.Size(76, 43)
		Me.btn_20.TabIndex = 729
		Me.btn_20.Text = "20%"
		Me.btn_20.UseVisualStyleBackColor = false
		'
		'lblOrder
		'
		Me.lblOrder.AutoSize = true
		Me.lblOrder.BackColor = System.Drawing.Color.Transparent
		Me.lblOrder.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lblOrder.ForeColor = System.Drawing.Color.Black
		Me.lblOrder.Location = New System.Drawing.Point(7, 7)
		Me.lblOrder.Name = "lblOrder"
		Me.lblOrder.Size = New System.Drawing.Size(100, 17)
		Me.lblOrder.TabIndex = 746
		Me.lblOrder.Text = "Discount Order:"
		'
		'Panel1
		'
		Me.Panel1.BackColor = System.Drawing.Color.White
		Me.Panel1.Controls.Add(Me.btnCancel)
		Me.Panel1.Controls.Add(Me.btnApply)
		Me.Panel1.Controls.Add(Me.t_discount)
		Me.Panel1.Controls.Add(Me.Label1)
		Me.Panel1.Controls.Add(Me.btnPlus)
		Me.Panel1.Controls.Add(Me.btnMinus)
		Me.Panel1.Controls.Add(Me.lblOrder)
		Me.Panel1.Controls.Add(Me.btn_20)
		Me.Panel1.Controls.Add(Me.btn_25)
		Me.Panel1.Controls.Add(Me.btn_50)
		Me.Panel1.Controls.Add(Me.btn_5)
		Me.Panel1.Controls.Add(Me.btn_10)
		Me.Panel1.Controls.Add(Me.btn_15)
		Me.Panel1.Controls.Add(Me.btn_1)
		Me.Panel1.Controls.Add(Me.btn_3)
		Me.Panel1.Controls.Add(Me.btn_2)
		Me.Panel1.Location = New System.Drawing.Point(6, 6)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(276, 346)
		Me.Panel1.TabIndex = 753
		'
		'btnCancel
		'
		Me.btnCancel.BackColor = System.Drawing.Color.DarkGray
		Me.btnCancel.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
		Me.btnCancel.FlatAppearance.BorderSize = 0
		Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.btnCancel.ForeColor = System.Drawing.Color.White
		Me.btnCancel.Location = New System.Drawing.Point(24, 316)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Size = New System.Drawing.Size(57, 25)
		Me.btnCancel.TabIndex = 752
		Me.btnCancel.Text = "Cancel"
		Me.btnCancel.UseVisualStyleBackColor = false
		'
		'btnApply
		'
		Me.btnApply.BackColor = System.Drawing.Color.Gray
		Me.btnApply.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
		Me.btnApply.FlatAppearance.BorderSize = 0
		Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btnApply.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.btnApply.ForeColor = System.Drawing.Color.White
		Me.btnApply.Location = New System.Drawing.Point(197, 316)
		Me.btnApply.Name = "btnApply"
		Me.btnApply.Size = New System.Drawing.Size(57, 25)
		Me.btnApply.TabIndex = 751
		Me.btnApply.Text = "Apply"
		Me.btnApply.UseVisualStyleBackColor = false
		'
		't_discount
		'
		Me.t_discount.BackColor = System.Drawing.Color.FromArgb(CType(CType(135,Byte),Integer), CType(CType(135,Byte),Integer), CType(CType(135,Byte),Integer))
		Me.t_discount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.t_discount.Font = New System.Drawing.Font("Segoe UI", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.t_discount.ForeColor = System.Drawing.Color.White
		Me.t_discount.Location = New System.Drawing.Point(24, 283)
		Me.t_discount.Name = "t_discount"
		Me.t_discount.Size = New System.Drawing.Size(230, 29)
		Me.t_discount.TabIndex = 750
		'
		'Label1
		'
		Me.Label1.AutoSize = true
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label1.ForeColor = System.Drawing.Color.Black
		Me.Label1.Location = New System.Drawing.Point(21, 263)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(133, 17)
		Me.Label1.TabIndex = 749
		Me.Label1.Text = "Or, enter a number ..."
		'
		'btnPlus
		'
		Me.btnPlus.BackColor = System.Drawing.Color.FromArgb(CType(CType(51,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(153,Byte),Integer))
		Me.btnPlus.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
		Me.btnPlus.FlatAppearance.BorderSize = 0
		Me.btnPlus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btnPlus.Font = New System.Drawing.Font("Segoe UI", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.btnPlus.ForeColor = System.Drawing.Color.White
		Me.btnPlus.Location = New System.Drawing.Point(24, 76)
		Me.btnPlus.Name = "btnPlus"
		Me.btnPlus.Size = New System.Drawing.Size(230, 37)
		Me.btnPlus.TabIndex = 748
		Me.btnPlus.Text = "+"
		Me.btnPlus.UseVisualStyleBackColor = false
		'
		'btnMinus
		'
		Me.btnMinus.BackColor = System.Drawing.Color.Gray
		Me.btnMinus.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
		Me.btnMinus.FlatAppearance.BorderSize = 0
		Me.btnMinus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btnMinus.Font = New System.Drawing.Font("Segoe UI", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.btnMinus.ForeColor = System.Drawing.Color.White
		Me.btnMinus.Location = New System.Drawing.Point(24, 32)
		Me.btnMinus.Name = "btnMinus"
		Me.btnMinus.Size = New System.Drawing.Size(230, 38)
		Me.btnMinus.TabIndex = 747
		Me.btnMinus.Text = "- (selected)"
		Me.btnMinus.UseVisualStyleBackColor = false
		'
		'frmDiscountOrder
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.Black
		Me.ClientSize = New System.Drawing.Size(290, 364)
		Me.Controls.Add(Me.Panel1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
		Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
		Me.KeyPreview = true
		Me.Name = "frmDiscountOrder"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Select Number of People | Simply POS for Car Wash"
		Me.Panel1.ResumeLayout(false)
		Me.Panel1.PerformLayout
		Me.ResumeLayout(false)

	End Sub
	Friend WithEvents btn_3 As System.Windows.Forms.Button
    Friend WithEvents btn_2 As System.Windows.Forms.Button
    Friend WithEvents btn_1 As System.Windows.Forms.Button
    Friend WithEvents btn_15 As System.Windows.Forms.Button
    Friend WithEvents btn_10 As System.Windows.Forms.Button
    Friend WithEvents btn_5 As System.Windows.Forms.Button
    Friend WithEvents btn_50 As System.Windows.Forms.Button
    Friend WithEvents btn_25 As System.Windows.Forms.Button
    Friend WithEvents btn_20 As System.Windows.Forms.Button
    Friend WithEvents lblOrder As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnPlus As System.Windows.Forms.Button
    Friend WithEvents btnMinus As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents t_discount As System.Windows.Forms.TextBox
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

End Class
