<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrderCancel
    Inherits PELDEVIO.Net.frmSimpleSlaveBase

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents labStock As System.Windows.Forms.Label
    Friend WithEvents btnCounter As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents labSide As System.Windows.Forms.Label
    Friend WithEvents labOldQty As System.Windows.Forms.Label
    Friend WithEvents btnAmend As System.Windows.Forms.Button
    Friend WithEvents btnWithdraw As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents labPrc As System.Windows.Forms.Label
    Friend WithEvents txtPrc As PELDEVIO.Net.ctlHighLightTextBox
    Friend WithEvents btnPrcUp As System.Windows.Forms.Button
    Friend WithEvents btnQtyDn As System.Windows.Forms.Button
    Friend WithEvents btnQtyUp As System.Windows.Forms.Button
    Friend WithEvents btnPrcDn As System.Windows.Forms.Button
    Friend WithEvents labOldPrc As System.Windows.Forms.Label
    Friend WithEvents labQty As System.Windows.Forms.Label
    Friend WithEvents labOrdNo As System.Windows.Forms.Label
    Friend WithEvents labAcct As System.Windows.Forms.Label
    Friend WithEvents txtQty As PELDEVIO.Net.ctlTextboxQuantity
    Friend WithEvents txtAcct As System.Windows.Forms.Label
    Friend WithEvents txtStock As System.Windows.Forms.Label
    Friend WithEvents txtOldPrc As System.Windows.Forms.Label
    Friend WithEvents txtOldQty As System.Windows.Forms.Label
    Friend WithEvents txtOrdno As System.Windows.Forms.Label
    Friend WithEvents txtSide As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmOrderCancel))
        Me.labStock = New System.Windows.Forms.Label
        Me.labPrc = New System.Windows.Forms.Label
        Me.labSide = New System.Windows.Forms.Label
        Me.labOldQty = New System.Windows.Forms.Label
        Me.labQty = New System.Windows.Forms.Label
        Me.txtPrc = New PELDEVIO.Net.ctlHighLightTextBox
        Me.btnCounter = New System.Windows.Forms.Button
        Me.btnAmend = New System.Windows.Forms.Button
        Me.btnWithdraw = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnPrcUp = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnQtyDn = New System.Windows.Forms.Button
        Me.btnQtyUp = New System.Windows.Forms.Button
        Me.btnPrcDn = New System.Windows.Forms.Button
        Me.labOldPrc = New System.Windows.Forms.Label
        Me.labOrdNo = New System.Windows.Forms.Label
        Me.labAcct = New System.Windows.Forms.Label
        Me.txtQty = New PELDEVIO.Net.ctlTextboxQuantity
        Me.txtAcct = New System.Windows.Forms.Label
        Me.txtSide = New System.Windows.Forms.Label
        Me.txtStock = New System.Windows.Forms.Label
        Me.txtOldPrc = New System.Windows.Forms.Label
        Me.txtOldQty = New System.Windows.Forms.Label
        Me.txtOrdno = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'labStock
        '
        Me.labStock.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStock.Location = New System.Drawing.Point(0, 48)
        Me.labStock.Name = "labStock"
        Me.labStock.Size = New System.Drawing.Size(128, 17)
        Me.labStock.TabIndex = 0
        Me.labStock.Text = "Stock"
        '
        'labPrc
        '
        Me.labPrc.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPrc.Location = New System.Drawing.Point(0, 104)
        Me.labPrc.Name = "labPrc"
        Me.labPrc.Size = New System.Drawing.Size(128, 16)
        Me.labPrc.TabIndex = 1
        Me.labPrc.Text = "Price"
        '
        'labSide
        '
        Me.labSide.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSide.Location = New System.Drawing.Point(0, 24)
        Me.labSide.Name = "labSide"
        Me.labSide.Size = New System.Drawing.Size(128, 20)
        Me.labSide.TabIndex = 2
        Me.labSide.Text = "Buy / Sell"
        '
        'labOldQty
        '
        Me.labOldQty.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOldQty.Location = New System.Drawing.Point(0, 144)
        Me.labOldQty.Name = "labOldQty"
        Me.labOldQty.Size = New System.Drawing.Size(128, 19)
        Me.labOldQty.TabIndex = 3
        Me.labOldQty.Text = "Original Quantity"
        '
        'labQty
        '
        Me.labQty.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labQty.Location = New System.Drawing.Point(0, 168)
        Me.labQty.Name = "labQty"
        Me.labQty.Size = New System.Drawing.Size(128, 15)
        Me.labQty.TabIndex = 4
        Me.labQty.Text = "New Quantity"
        '
        'txtPrc
        '
        Me.txtPrc.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrc.Location = New System.Drawing.Point(120, 104)
        Me.txtPrc.Name = "txtPrc"
        Me.txtPrc.Size = New System.Drawing.Size(112, 26)
        Me.txtPrc.TabIndex = 10
        Me.txtPrc.Text = ""
        '
        'btnCounter
        '
        Me.btnCounter.BackColor = System.Drawing.SystemColors.Control
        Me.btnCounter.Location = New System.Drawing.Point(256, 24)
        Me.btnCounter.Name = "btnCounter"
        Me.btnCounter.Size = New System.Drawing.Size(96, 27)
        Me.btnCounter.TabIndex = 14
        Me.btnCounter.Text = "Counter Party"
        '
        'btnAmend
        '
        Me.btnAmend.BackColor = System.Drawing.SystemColors.Control
        Me.btnAmend.Location = New System.Drawing.Point(256, 112)
        Me.btnAmend.Name = "btnAmend"
        Me.btnAmend.Size = New System.Drawing.Size(88, 28)
        Me.btnAmend.TabIndex = 15
        Me.btnAmend.Text = "Amend"
        '
        'btnWithdraw
        '
        Me.btnWithdraw.BackColor = System.Drawing.SystemColors.Control
        Me.btnWithdraw.Location = New System.Drawing.Point(256, 160)
        Me.btnWithdraw.Name = "btnWithdraw"
        Me.btnWithdraw.Size = New System.Drawing.Size(88, 27)
        Me.btnWithdraw.TabIndex = 16
        Me.btnWithdraw.Text = "Withdraw All"
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.SystemColors.Control
        Me.btnClose.Location = New System.Drawing.Point(256, 208)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(88, 27)
        Me.btnClose.TabIndex = 17
        Me.btnClose.Text = "Close"
        '
        'btnPrcUp
        '
        Me.btnPrcUp.BackColor = System.Drawing.SystemColors.Control
        Me.btnPrcUp.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrcUp.ImageIndex = 0
        Me.btnPrcUp.ImageList = Me.ImageList1
        Me.btnPrcUp.Location = New System.Drawing.Point(232, 104)
        Me.btnPrcUp.Name = "btnPrcUp"
        Me.btnPrcUp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnPrcUp.Size = New System.Drawing.Size(16, 18)
        Me.btnPrcUp.TabIndex = 18
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(10, 14)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnQtyDn
        '
        Me.btnQtyDn.BackColor = System.Drawing.SystemColors.Control
        Me.btnQtyDn.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnQtyDn.ImageIndex = 1
        Me.btnQtyDn.ImageList = Me.ImageList1
        Me.btnQtyDn.Location = New System.Drawing.Point(232, 184)
        Me.btnQtyDn.Name = "btnQtyDn"
        Me.btnQtyDn.Size = New System.Drawing.Size(16, 19)
        Me.btnQtyDn.TabIndex = 21
        '
        'btnQtyUp
        '
        Me.btnQtyUp.BackColor = System.Drawing.SystemColors.Control
        Me.btnQtyUp.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnQtyUp.ImageIndex = 0
        Me.btnQtyUp.ImageList = Me.ImageList1
        Me.btnQtyUp.Location = New System.Drawing.Point(232, 168)
        Me.btnQtyUp.Name = "btnQtyUp"
        Me.btnQtyUp.Size = New System.Drawing.Size(16, 18)
        Me.btnQtyUp.TabIndex = 20
        '
        'btnPrcDn
        '
        Me.btnPrcDn.BackColor = System.Drawing.SystemColors.Control
        Me.btnPrcDn.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrcDn.ImageIndex = 1
        Me.btnPrcDn.ImageList = Me.ImageList1
        Me.btnPrcDn.Location = New System.Drawing.Point(232, 120)
        Me.btnPrcDn.Name = "btnPrcDn"
        Me.btnPrcDn.Size = New System.Drawing.Size(16, 19)
        Me.btnPrcDn.TabIndex = 19
        '
        'labOldPrc
        '
        Me.labOldPrc.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOldPrc.Location = New System.Drawing.Point(0, 80)
        Me.labOldPrc.Name = "labOldPrc"
        Me.labOldPrc.Size = New System.Drawing.Size(128, 20)
        Me.labOldPrc.TabIndex = 22
        Me.labOldPrc.Text = "Original Price"
        '
        'labOrdNo
        '
        Me.labOrdNo.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOrdNo.Location = New System.Drawing.Point(0, 208)
        Me.labOrdNo.Name = "labOrdNo"
        Me.labOrdNo.Size = New System.Drawing.Size(128, 17)
        Me.labOrdNo.TabIndex = 6
        Me.labOrdNo.Text = "Order Number"
        '
        'labAcct
        '
        Me.labAcct.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAcct.Location = New System.Drawing.Point(0, 0)
        Me.labAcct.Name = "labAcct"
        Me.labAcct.Size = New System.Drawing.Size(128, 16)
        Me.labAcct.TabIndex = 24
        Me.labAcct.Text = "Account"
        '
        'txtQty
        '
        Me.txtQty.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQty.Location = New System.Drawing.Point(120, 168)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(112, 26)
        Me.txtQty.TabIndex = 26
        Me.txtQty.Text = ""
        '
        'txtAcct
        '
        Me.txtAcct.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.txtAcct.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtAcct.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAcct.Location = New System.Drawing.Point(120, 0)
        Me.txtAcct.Name = "txtAcct"
        Me.txtAcct.Size = New System.Drawing.Size(128, 24)
        Me.txtAcct.TabIndex = 27
        Me.txtAcct.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSide
        '
        Me.txtSide.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.txtSide.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtSide.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSide.Location = New System.Drawing.Point(120, 24)
        Me.txtSide.Name = "txtSide"
        Me.txtSide.Size = New System.Drawing.Size(128, 24)
        Me.txtSide.TabIndex = 28
        Me.txtSide.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtStock
        '
        Me.txtStock.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.txtStock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtStock.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStock.Location = New System.Drawing.Point(120, 48)
        Me.txtStock.Name = "txtStock"
        Me.txtStock.Size = New System.Drawing.Size(128, 24)
        Me.txtStock.TabIndex = 29
        Me.txtStock.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtOldPrc
        '
        Me.txtOldPrc.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.txtOldPrc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtOldPrc.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOldPrc.Location = New System.Drawing.Point(120, 80)
        Me.txtOldPrc.Name = "txtOldPrc"
        Me.txtOldPrc.Size = New System.Drawing.Size(128, 24)
        Me.txtOldPrc.TabIndex = 30
        Me.txtOldPrc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtOldQty
        '
        Me.txtOldQty.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.txtOldQty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtOldQty.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOldQty.Location = New System.Drawing.Point(120, 144)
        Me.txtOldQty.Name = "txtOldQty"
        Me.txtOldQty.Size = New System.Drawing.Size(128, 24)
        Me.txtOldQty.TabIndex = 31
        Me.txtOldQty.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtOrdno
        '
        Me.txtOrdno.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.txtOrdno.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtOrdno.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdno.Location = New System.Drawing.Point(120, 208)
        Me.txtOrdno.Name = "txtOrdno"
        Me.txtOrdno.Size = New System.Drawing.Size(128, 24)
        Me.txtOrdno.TabIndex = 32
        Me.txtOrdno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmOrderCancel
        '
        Me.AcceptButton = Me.btnAmend
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(354, 239)
        Me.Controls.Add(Me.txtOrdno)
        Me.Controls.Add(Me.txtOldQty)
        Me.Controls.Add(Me.txtOldPrc)
        Me.Controls.Add(Me.txtStock)
        Me.Controls.Add(Me.txtSide)
        Me.Controls.Add(Me.txtAcct)
        Me.Controls.Add(Me.txtQty)
        Me.Controls.Add(Me.txtPrc)
        Me.Controls.Add(Me.labAcct)
        Me.Controls.Add(Me.labOldPrc)
        Me.Controls.Add(Me.btnQtyDn)
        Me.Controls.Add(Me.btnQtyUp)
        Me.Controls.Add(Me.btnPrcDn)
        Me.Controls.Add(Me.btnPrcUp)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnWithdraw)
        Me.Controls.Add(Me.btnAmend)
        Me.Controls.Add(Me.btnCounter)
        Me.Controls.Add(Me.labOrdNo)
        Me.Controls.Add(Me.labQty)
        Me.Controls.Add(Me.labOldQty)
        Me.Controls.Add(Me.labSide)
        Me.Controls.Add(Me.labPrc)
        Me.Controls.Add(Me.labStock)
        Me.Name = "frmOrderCancel"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
