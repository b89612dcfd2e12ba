<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class floorPlan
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
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pnlTickets = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblOrders = New System.Windows.Forms.Label()
        Me.dgTicketOrders = New System.Windows.Forms.DataGridView()
        Me.colOrderID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colStaff = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOpenFor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnCancel = New System.Windows.Forms.Button()
        CType(Me.dgTicketOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(12, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(104, 25)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Ticket Map"
        '
        'pnlTickets
        '
        Me.pnlTickets.Location = New System.Drawing.Point(12, 42)
        Me.pnlTickets.Name = "pnlTickets"
        Me.pnlTickets.Size = New System.Drawing.Size(800, 336)
        Me.pnlTickets.TabIndex = 1
        '
        'lblOrders
        '
        Me.lblOrders.AutoSize = True
        Me.lblOrders.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrders.ForeColor = System.Drawing.Color.White
        Me.lblOrders.Location = New System.Drawing.Point(12, 386)
        Me.lblOrders.Name = "lblOrders"
        Me.lblOrders.Size = New System.Drawing.Size(236, 17)
        Me.lblOrders.TabIndex = 2
        Me.lblOrders.Text = "Click an open ticket to see its orders."
        '
        'dgTicketOrders
        '
        Me.dgTicketOrders.AllowUserToAddRows = False
        Me.dgTicketOrders.AllowUserToDeleteRows = False
        Me.dgTicketOrders.AutoGenerateColumns = False
        Me.dgTicketOrders.BackgroundColor = System.Drawing.Color.LightGray
        Me.dgTicketOrders.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colOrderID, Me.colStaff, Me.colTotal, Me.colOpenFor})
        Me.dgTicketOrders.Location = New System.Drawing.Point(12, 408)
        Me.dgTicketOrders.MultiSelect = False
        Me.dgTicketOrders.Name = "dgTicketOrders"
        Me.dgTicketOrders.ReadOnly = True
        Me.dgTicketOrders.RowHeadersVisible = False
        Me.dgTicketOrders.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgTicketOrders.Size = New System.Drawing.Size(640, 130)
        Me.dgTicketOrders.TabIndex = 3
        '
        'colOrderID
        '
        Me.colOrderID.DataPropertyName = "t_orderIDProperty"
        Me.colOrderID.HeaderText = "Order"
        Me.colOrderID.Name = "colOrderID"
        Me.colOrderID.Width = 100
        '
        'colStaff
        '
        Me.colStaff.DataPropertyName = "t_staffStringProperty"
        Me.colStaff.HeaderText = "Staff"
        Me.colStaff.Name = "colStaff"
        Me.colStaff.Width = 160
        '
        'colTotal
        '
        Me.colTotal.DataPropertyName = "OrderTotalStringProperty"
        Me.colTotal.HeaderText = "Total"
        Me.colTotal.Name = "colTotal"
        Me.colTotal.Width = 120
        '
        'colOpenFor
        '
        Me.colOpenFor.DataPropertyName = "DateStringProperty"
        Me.colOpenFor.HeaderText = "Open for"
        Me.colOpenFor.Name = "colOpenFor"
        Me.colOpenFor.Width = 240
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Gray
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(672, 488)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(140, 50)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Close"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'floorPlan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(824, 550)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.dgTicketOrders)
        Me.Controls.Add(Me.lblOrders)
        Me.Controls.Add(Me.pnlTickets)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "floorPlan"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tickets"
        CType(Me.dgTicketOrders, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pnlTickets As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblOrders As System.Windows.Forms.Label
    Friend WithEvents dgTicketOrders As System.Windows.Forms.DataGridView
    Friend WithEvents colOrderID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStaff As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOpenFor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
