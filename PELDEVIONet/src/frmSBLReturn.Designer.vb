Partial Class frmSBLReturn
    Inherits frmTransparentMoveResize

    Friend WithEvents labReason As System.Windows.Forms.Label
    Friend WithEvents labAccount As System.Windows.Forms.Label
    Friend WithEvents labStock As System.Windows.Forms.Label
    Friend WithEvents labQuantityD As System.Windows.Forms.Label
    Friend WithEvents labStockD As System.Windows.Forms.Label
    Friend WithEvents labAccountD As System.Windows.Forms.Label
    Friend WithEvents btnConfirm As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents labQuantity As System.Windows.Forms.Label
    Friend WithEvents txtQuantity As PELDEVIO.Net.ctlTextboxQuantity
    Friend WithEvents labReturnID As System.Windows.Forms.Label
    Friend WithEvents labReturnIDD As System.Windows.Forms.Label
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.labReason = New System.Windows.Forms.Label
        Me.labAccount = New System.Windows.Forms.Label
        Me.labStock = New System.Windows.Forms.Label
        Me.labQuantity = New System.Windows.Forms.Label
        Me.labQuantityD = New System.Windows.Forms.Label
        Me.labStockD = New System.Windows.Forms.Label
        Me.labAccountD = New System.Windows.Forms.Label
        Me.btnConfirm = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.txtQuantity = New PELDEVIO.Net.ctlTextboxQuantity
        Me.labReturnID = New System.Windows.Forms.Label
        Me.labReturnIDD = New System.Windows.Forms.Label
        Me.btnModify = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'labReason
        '
        Me.labReason.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labReason.Location = New System.Drawing.Point(0, 0)
        Me.labReason.Name = "labReason"
        Me.labReason.Size = New System.Drawing.Size(304, 55)
        Me.labReason.TabIndex = 0
        Me.labReason.Text = "Reason"
        Me.labReason.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labAccount
        '
        Me.labAccount.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAccount.Location = New System.Drawing.Point(-8, 55)
        Me.labAccount.Name = "labAccount"
        Me.labAccount.Size = New System.Drawing.Size(96, 25)
        Me.labAccount.TabIndex = 1
        Me.labAccount.Text = "ACCode"
        Me.labAccount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labStock
        '
        Me.labStock.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStock.Location = New System.Drawing.Point(-8, 80)
        Me.labStock.Name = "labStock"
        Me.labStock.Size = New System.Drawing.Size(96, 24)
        Me.labStock.TabIndex = 3
        Me.labStock.Text = "SCTY Code"
        Me.labStock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labQuantity
        '
        Me.labQuantity.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labQuantity.Location = New System.Drawing.Point(-8, 104)
        Me.labQuantity.Name = "labQuantity"
        Me.labQuantity.Size = New System.Drawing.Size(96, 24)
        Me.labQuantity.TabIndex = 5
        Me.labQuantity.Text = "Qty"
        Me.labQuantity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labQuantityD
        '
        Me.labQuantityD.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labQuantityD.Location = New System.Drawing.Point(88, 104)
        Me.labQuantityD.Name = "labQuantityD"
        Me.labQuantityD.Size = New System.Drawing.Size(96, 24)
        Me.labQuantityD.TabIndex = 10
        Me.labQuantityD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labStockD
        '
        Me.labStockD.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStockD.Location = New System.Drawing.Point(88, 80)
        Me.labStockD.Name = "labStockD"
        Me.labStockD.Size = New System.Drawing.Size(96, 24)
        Me.labStockD.TabIndex = 8
        Me.labStockD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labAccountD
        '
        Me.labAccountD.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAccountD.Location = New System.Drawing.Point(88, 55)
        Me.labAccountD.Name = "labAccountD"
        Me.labAccountD.Size = New System.Drawing.Size(96, 25)
        Me.labAccountD.TabIndex = 6
        Me.labAccountD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnConfirm
        '
        Me.btnConfirm.BackColor = System.Drawing.SystemColors.Control
        Me.btnConfirm.Location = New System.Drawing.Point(328, 8)
        Me.btnConfirm.Name = "btnConfirm"
        Me.btnConfirm.Size = New System.Drawing.Size(88, 24)
        Me.btnConfirm.TabIndex = 13
        Me.btnConfirm.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Location = New System.Drawing.Point(328, 128)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(88, 24)
        Me.btnCancel.TabIndex = 14
        Me.btnCancel.Text = "Cancel"
        '
        'txtQuantity
        '
        Me.txtQuantity.Location = New System.Drawing.Point(192, 104)
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.Size = New System.Drawing.Size(96, 22)
        Me.txtQuantity.TabIndex = 16
        Me.txtQuantity.Text = ""
        '
        'labReturnID
        '
        Me.labReturnID.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labReturnID.Location = New System.Drawing.Point(-8, 128)
        Me.labReturnID.Name = "labReturnID"
        Me.labReturnID.Size = New System.Drawing.Size(96, 24)
        Me.labReturnID.TabIndex = 17
        Me.labReturnID.Text = "Return ID"
        Me.labReturnID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labReturnIDD
        '
        Me.labReturnIDD.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labReturnIDD.Location = New System.Drawing.Point(88, 128)
        Me.labReturnIDD.Name = "labReturnIDD"
        Me.labReturnIDD.Size = New System.Drawing.Size(96, 24)
        Me.labReturnIDD.TabIndex = 18
        Me.labReturnIDD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnModify
        '
        Me.btnModify.BackColor = System.Drawing.SystemColors.Control
        Me.btnModify.Location = New System.Drawing.Point(328, 48)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(88, 24)
        Me.btnModify.TabIndex = 19
        Me.btnModify.Text = "Modify"
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.SystemColors.Control
        Me.btnDelete.Location = New System.Drawing.Point(328, 88)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(88, 24)
        Me.btnDelete.TabIndex = 20
        Me.btnDelete.Text = "Delete"
        '
        'frmSBLReturn
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(434, 160)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnModify)
        Me.Controls.Add(Me.labReturnIDD)
        Me.Controls.Add(Me.labReturnID)
        Me.Controls.Add(Me.txtQuantity)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnConfirm)
        Me.Controls.Add(Me.labQuantityD)
        Me.Controls.Add(Me.labStockD)
        Me.Controls.Add(Me.labAccountD)
        Me.Controls.Add(Me.labQuantity)
        Me.Controls.Add(Me.labStock)
        Me.Controls.Add(Me.labAccount)
        Me.Controls.Add(Me.labReason)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSBLReturn"
        Me.ShowInTaskbar = False
        Me.Text = "PELDEVIO.NET 1.0.0.0"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
