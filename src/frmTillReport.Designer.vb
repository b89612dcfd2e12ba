<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTillReport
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblSession = New System.Windows.Forms.Label()
        Me.lblTransactions = New System.Windows.Forms.Label()
        Me.dgTill = New System.Windows.Forms.DataGridView()
        Me.colDrawer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPayment = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colExpected = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.chkAdvanced = New System.Windows.Forms.CheckBox()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnCloseTill = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        CType(Me.dgTill, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblSession
        '
        Me.lblSession.AutoSize = True
        Me.lblSession.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblSession.ForeColor = System.Drawing.Color.White
        Me.lblSession.Location = New System.Drawing.Point(12, 12)
        Me.lblSession.Name = "lblSession"
        Me.lblSession.TabIndex = 10
        Me.lblSession.Text = "Session opened:"
        '
        'lblTransactions
        '
        Me.lblTransactions.AutoSize = True
        Me.lblTransactions.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblTransactions.ForeColor = System.Drawing.Color.White
        Me.lblTransactions.Location = New System.Drawing.Point(12, 36)
        Me.lblTransactions.Name = "lblTransactions"
        Me.lblTransactions.TabIndex = 11
        Me.lblTransactions.Text = "Transactions:"
        '
        'dgTill
        '
        Me.dgTill.AllowUserToAddRows = False
        Me.dgTill.AllowUserToDeleteRows = False
        Me.dgTill.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgTill.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.dgTill.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDrawer, Me.colPayment, Me.colExpected})
        Me.dgTill.Location = New System.Drawing.Point(12, 64)
        Me.dgTill.Name = "dgTill"
        Me.dgTill.ReadOnly = True
        Me.dgTill.RowHeadersVisible = False
        Me.dgTill.Size = New System.Drawing.Size(520, 220)
        Me.dgTill.TabIndex = 12
        '
        'colDrawer
        '
        Me.colDrawer.HeaderText = "Cash Drawer"
        Me.colDrawer.Name = "colDrawer"
        Me.colDrawer.FillWeight = 30
        '
        'colPayment
        '
        Me.colPayment.HeaderText = "Payment Type"
        Me.colPayment.Name = "colPayment"
        Me.colPayment.FillWeight = 50
        '
        'colExpected
        '
        Me.colExpected.HeaderText = "Expected"
        Me.colExpected.Name = "colExpected"
        Me.colExpected.FillWeight = 20
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTotal.ForeColor = System.Drawing.Color.White
        Me.lblTotal.Location = New System.Drawing.Point(12, 294)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.TabIndex = 13
        Me.lblTotal.Text = "Total:"
        '
        'chkAdvanced
        '
        Me.chkAdvanced.AutoSize = True
        Me.chkAdvanced.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.chkAdvanced.ForeColor = System.Drawing.Color.White
        Me.chkAdvanced.Location = New System.Drawing.Point(380, 296)
        Me.chkAdvanced.Name = "chkAdvanced"
        Me.chkAdvanced.TabIndex = 3
        Me.chkAdvanced.Text = "Show each order"
        Me.chkAdvanced.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnPrint.ForeColor = System.Drawing.Color.White
        Me.btnPrint.Location = New System.Drawing.Point(12, 330)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(131, 39)
        Me.btnPrint.TabIndex = 0
        Me.btnPrint.Text = "Print"
        '
        'btnCloseTill
        '
        Me.btnCloseTill.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseTill.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnCloseTill.ForeColor = System.Drawing.Color.White
        Me.btnCloseTill.Location = New System.Drawing.Point(149, 330)
        Me.btnCloseTill.Name = "btnCloseTill"
        Me.btnCloseTill.Size = New System.Drawing.Size(131, 39)
        Me.btnCloseTill.TabIndex = 1
        Me.btnCloseTill.Text = "Close Till"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.DimGray
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(401, 330)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(131, 39)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'frmTillReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(544, 381)
        Me.Controls.Add(Me.lblSession)
        Me.Controls.Add(Me.lblTransactions)
        Me.Controls.Add(Me.dgTill)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.chkAdvanced)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnCloseTill)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frmTillReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Till Report"
        CType(Me.dgTill, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSession As System.Windows.Forms.Label
    Friend WithEvents lblTransactions As System.Windows.Forms.Label
    Friend WithEvents dgTill As System.Windows.Forms.DataGridView
    Friend WithEvents colDrawer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPayment As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colExpected As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents chkAdvanced As System.Windows.Forms.CheckBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnCloseTill As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
