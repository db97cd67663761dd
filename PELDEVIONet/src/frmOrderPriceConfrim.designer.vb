<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrderPriceConfrim
    Inherits frmTransparentMoveResize

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents labReason As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents labStkCode As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents labPrice As System.Windows.Forms.Label
    Friend WithEvents labQuantity As System.Windows.Forms.Label
    Friend WithEvents txtStkCode As System.Windows.Forms.Label
    Friend WithEvents btnConfirm As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtInPrice As PELDEVIO.Net.ctlHighLightTextBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.labReason = New System.Windows.Forms.Label
        Me.labStkCode = New System.Windows.Forms.Label
        Me.labPrice = New System.Windows.Forms.Label
        Me.labQuantity = New System.Windows.Forms.Label
        Me.txtStkCode = New System.Windows.Forms.Label
        Me.txtInPrice = New PELDEVIO.Net.ctlHighLightTextBox
        Me.btnConfirm = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.txtPrice = New System.Windows.Forms.Label
        Me.txtQuantity = New System.Windows.Forms.Label
        Me.txtInQuantity = New PELDEVIO.Net.ctlTextboxQuantity
        Me.SuspendLayout()
        '
        'labReason
        '
        Me.labReason.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labReason.Location = New System.Drawing.Point(0, 0)
        Me.labReason.Name = "labReason"
        Me.labReason.Size = New System.Drawing.Size(355, 64)
        Me.labReason.TabIndex = 0
        Me.labReason.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labStkCode
        '
        Me.labStkCode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStkCode.Location = New System.Drawing.Point(0, 64)
        Me.labStkCode.Name = "labStkCode"
        Me.labStkCode.Size = New System.Drawing.Size(64, 27)
        Me.labStkCode.TabIndex = 1
        Me.labStkCode.Text = "Stock"
        '
        'labPrice
        '
        Me.labPrice.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPrice.Location = New System.Drawing.Point(0, 88)
        Me.labPrice.Name = "labPrice"
        Me.labPrice.Size = New System.Drawing.Size(64, 28)
        Me.labPrice.TabIndex = 2
        Me.labPrice.Text = "Price"
        '
        'labQuantity
        '
        Me.labQuantity.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labQuantity.Location = New System.Drawing.Point(0, 120)
        Me.labQuantity.Name = "labQuantity"
        Me.labQuantity.Size = New System.Drawing.Size(64, 28)
        Me.labQuantity.TabIndex = 3
        Me.labQuantity.Text = "Quantity"
        Me.labQuantity.Visible = False
        '
        'txtStkCode
        '
        Me.txtStkCode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStkCode.Location = New System.Drawing.Point(64, 64)
        Me.txtStkCode.Name = "txtStkCode"
        Me.txtStkCode.Size = New System.Drawing.Size(125, 27)
        Me.txtStkCode.TabIndex = 4
        Me.txtStkCode.Text = "#"
        '
        'txtInPrice
        '
        Me.txtInPrice.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInPrice.Location = New System.Drawing.Point(192, 88)
        Me.txtInPrice.Name = "txtInPrice"
        Me.txtInPrice.Size = New System.Drawing.Size(128, 22)
        Me.txtInPrice.TabIndex = 5
        Me.txtInPrice.Text = ""
        '
        'btnConfirm
        '
        Me.btnConfirm.BackColor = System.Drawing.SystemColors.Control
        Me.btnConfirm.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnConfirm.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfirm.Location = New System.Drawing.Point(37, 148)
        Me.btnConfirm.Name = "btnConfirm"
        Me.btnConfirm.Size = New System.Drawing.Size(105, 27)
        Me.btnConfirm.TabIndex = 7
        Me.btnConfirm.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(181, 148)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(105, 27)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        '
        'txtPrice
        '
        Me.txtPrice.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrice.Location = New System.Drawing.Point(64, 88)
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Size = New System.Drawing.Size(125, 28)
        Me.txtPrice.TabIndex = 9
        Me.txtPrice.Text = "#"
        '
        'txtQuantity
        '
        Me.txtQuantity.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuantity.Location = New System.Drawing.Point(64, 120)
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.Size = New System.Drawing.Size(125, 28)
        Me.txtQuantity.TabIndex = 10
        Me.txtQuantity.Text = "#"
        Me.txtQuantity.Visible = False
        '
        'txtInQuantity
        '
        Me.txtInQuantity.Location = New System.Drawing.Point(192, 120)
        Me.txtInQuantity.Name = "txtInQuantity"
        Me.txtInQuantity.Size = New System.Drawing.Size(128, 22)
        Me.txtInQuantity.TabIndex = 6
        Me.txtInQuantity.Text = ""
        Me.txtInQuantity.Visible = False
        '
        'frmOrderPriceConfrim
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(322, 181)
        Me.Controls.Add(Me.txtInQuantity)
        Me.Controls.Add(Me.txtQuantity)
        Me.Controls.Add(Me.txtPrice)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnConfirm)
        Me.Controls.Add(Me.txtInPrice)
        Me.Controls.Add(Me.txtStkCode)
        Me.Controls.Add(Me.labQuantity)
        Me.Controls.Add(Me.labPrice)
        Me.Controls.Add(Me.labStkCode)
        Me.Controls.Add(Me.labReason)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOrderPriceConfrim"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "PELDEVIO.NET 1.0.0.0"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtPrice As System.Windows.Forms.Label
    Friend WithEvents txtQuantity As System.Windows.Forms.Label
    Friend WithEvents txtInQuantity As PELDEVIO.Net.ctlTextboxQuantity
End Class
