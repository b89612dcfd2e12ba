<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.chk2_2 = New System.Windows.Forms.CheckBox
        Me.chk2_1 = New System.Windows.Forms.CheckBox
        Me.chk3_2 = New System.Windows.Forms.CheckBox
        Me.chk3_1 = New System.Windows.Forms.CheckBox
        Me.pnl_3 = New System.Windows.Forms.Panel
        Me.pnlGeneral = New System.Windows.Forms.Panel
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboSync = New System.Windows.Forms.ComboBox
        Me.t_cashDrawer = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.pnl_3.SuspendLayout()
        Me.pnlGeneral.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.Transparent
        Me.btnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnOK.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btnOK.FlatAppearance.BorderSize = 2
        Me.btnOK.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btnOK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ForeColor = System.Drawing.Color.Transparent
        Me.btnOK.Location = New System.Drawing.Point(296, 219)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(158, 39)
        Me.btnOK.TabIndex = 10
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = False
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
        Me.btnCancel.Location = New System.Drawing.Point(194, 219)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 39)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(15, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 17)
        Me.Label1.TabIndex = 716
        Me.Label1.Text = "Stock Reminder"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(15, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 17)
        Me.Label2.TabIndex = 717
        Me.Label2.Text = "Out of Stock"
        '
        'chk2_2
        '
        Me.chk2_2.AutoSize = True
        Me.chk2_2.Checked = True
        Me.chk2_2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk2_2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk2_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.chk2_2.Location = New System.Drawing.Point(239, 16)
        Me.chk2_2.Name = "chk2_2"
        Me.chk2_2.Size = New System.Drawing.Size(49, 21)
        Me.chk2_2.TabIndex = 3
        Me.chk2_2.Text = "OFF"
        Me.chk2_2.UseVisualStyleBackColor = True
        '
        'chk2_1
        '
        Me.chk2_1.AutoSize = True
        Me.chk2_1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk2_1.ForeColor = System.Drawing.Color.White
        Me.chk2_1.Location = New System.Drawing.Point(179, 16)
        Me.chk2_1.Name = "chk2_1"
        Me.chk2_1.Size = New System.Drawing.Size(47, 21)
        Me.chk2_1.TabIndex = 2
        Me.chk2_1.Text = "ON"
        Me.chk2_1.UseVisualStyleBackColor = True
        '
        'chk3_2
        '
        Me.chk3_2.AutoSize = True
        Me.chk3_2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk3_2.ForeColor = System.Drawing.Color.White
        Me.chk3_2.Location = New System.Drawing.Point(239, 58)
        Me.chk3_2.Name = "chk3_2"
        Me.chk3_2.Size = New System.Drawing.Size(49, 21)
        Me.chk3_2.TabIndex = 5
        Me.chk3_2.Text = "OFF"
        Me.chk3_2.UseVisualStyleBackColor = True
        '
        'chk3_1
        '
        Me.chk3_1.AutoSize = True
        Me.chk3_1.Checked = True
        Me.chk3_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk3_1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk3_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.chk3_1.Location = New System.Drawing.Point(179, 58)
        Me.chk3_1.Name = "chk3_1"
        Me.chk3_1.Size = New System.Drawing.Size(47, 21)
        Me.chk3_1.TabIndex = 4
        Me.chk3_1.Text = "ON"
        Me.chk3_1.UseVisualStyleBackColor = True
        '
        'pnl_3
        '
        Me.pnl_3.BackColor = System.Drawing.Color.DarkGray
        Me.pnl_3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnl_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_3.Controls.Add(Me.Label1)
        Me.pnl_3.Controls.Add(Me.chk3_2)
        Me.pnl_3.Controls.Add(Me.chk2_1)
        Me.pnl_3.Controls.Add(Me.chk3_1)
        Me.pnl_3.Controls.Add(Me.chk2_2)
        Me.pnl_3.Controls.Add(Me.Label2)
        Me.pnl_3.Location = New System.Drawing.Point(14, 46)
        Me.pnl_3.Name = "pnl_3"
        Me.pnl_3.Size = New System.Drawing.Size(440, 99)
        Me.pnl_3.TabIndex = 728
        '
        'pnlGeneral
        '
        Me.pnlGeneral.BackColor = System.Drawing.Color.DarkGray
        Me.pnlGeneral.Controls.Add(Me.Label24)
        Me.pnlGeneral.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.pnlGeneral.Location = New System.Drawing.Point(14, 19)
        Me.pnlGeneral.Name = "pnlGeneral"
        Me.pnlGeneral.Size = New System.Drawing.Size(84, 28)
        Me.pnlGeneral.TabIndex = 727
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(15, 5)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(57, 17)
        Me.Label24.TabIndex = 67
        Me.Label24.Text = "Prompts"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(30, 166)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 17)
        Me.Label5.TabIndex = 732
        Me.Label5.Text = "Sync Online?"
        '
        'cboSync
        '
        Me.cboSync.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(135, Byte), Integer))
        Me.cboSync.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSync.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboSync.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSync.ForeColor = System.Drawing.Color.White
        Me.cboSync.FormattingEnabled = True
        Me.cboSync.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboSync.Location = New System.Drawing.Point(194, 158)
        Me.cboSync.Name = "cboSync"
        Me.cboSync.Size = New System.Drawing.Size(260, 25)
        Me.cboSync.TabIndex = 6
        '
        't_cashDrawer
        '
        Me.t_cashDrawer.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(135, Byte), Integer))
        Me.t_cashDrawer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_cashDrawer.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_cashDrawer.ForeColor = System.Drawing.Color.White
        Me.t_cashDrawer.Location = New System.Drawing.Point(194, 188)
        Me.t_cashDrawer.Name = "t_cashDrawer"
        Me.t_cashDrawer.Size = New System.Drawing.Size(260, 25)
        Me.t_cashDrawer.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(30, 196)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 17)
        Me.Label3.TabIndex = 743
        Me.Label3.Text = "Cash Drawer:"
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(466, 266)
        Me.Controls.Add(Me.t_cashDrawer)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cboSync)
        Me.Controls.Add(Me.pnl_3)
        Me.Controls.Add(Me.pnlGeneral)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Options | Simply POS for Car Wash"
        Me.pnl_3.ResumeLayout(False)
        Me.pnl_3.PerformLayout()
        Me.pnlGeneral.ResumeLayout(False)
        Me.pnlGeneral.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chk2_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk2_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chk3_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk3_1 As System.Windows.Forms.CheckBox
    Friend WithEvents pnl_3 As System.Windows.Forms.Panel
    Friend WithEvents pnlGeneral As System.Windows.Forms.Panel
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboSync As System.Windows.Forms.ComboBox
    Friend WithEvents t_cashDrawer As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
