<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccounts
    Inherits PELDEVIO.Net.frmTransparentMoveResize

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents txtDisplayName As PELDEVIO.Net.ctlHighLightTextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Private components As System.ComponentModel.IContainer

    'REQUIRED BY THE WINDOWS FORM DESIGNER
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnSelect = New System.Windows.Forms.Button
        Me.txtDisplayName = New PELDEVIO.Net.ctlHighLightTextBox
        Me.btnShow = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.c1fgMain = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.c1fgSBL = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Panel1.SuspendLayout()
        CType(Me.c1fgMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1fgSBL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSelect
        '
        Me.btnSelect.BackColor = System.Drawing.SystemColors.Control
        Me.btnSelect.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelect.Location = New System.Drawing.Point(320, 8)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(72, 23)
        Me.btnSelect.TabIndex = 1
        Me.btnSelect.Text = "Select"
        '
        'txtDisplayName
        '
        Me.txtDisplayName.Location = New System.Drawing.Point(80, 8)
        Me.txtDisplayName.Name = "txtDisplayName"
        Me.txtDisplayName.Size = New System.Drawing.Size(176, 22)
        Me.txtDisplayName.TabIndex = 2
        Me.txtDisplayName.Text = ""
        '
        'btnShow
        '
        Me.btnShow.BackColor = System.Drawing.SystemColors.Control
        Me.btnShow.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShow.Location = New System.Drawing.Point(8, 8)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(64, 23)
        Me.btnShow.TabIndex = 3
        Me.btnShow.Text = "Show"
        Me.btnShow.Visible = False
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.SystemColors.Control
        Me.btnClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(408, 8)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(72, 23)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnSelect)
        Me.Panel1.Controls.Add(Me.txtDisplayName)
        Me.Panel1.Controls.Add(Me.btnShow)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(650, 40)
        Me.Panel1.TabIndex = 5
        '
        'c1fgMain
        '
        Me.c1fgMain.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.c1fgMain.AllowEditing = False
        Me.c1fgMain.ColumnInfo = "6,0,0,0,0,95,Columns:0{Width:80;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & vbTab & _
            "1{Width:176;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & vbTab & _
            "2{Width:64;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & vbTab & _
            "3{Width:80;Style:""Format:""""#,###,##0"""";DataType:System.Double;TextAlign:RightCenter;"";}" & vbTab & _
            "4{Width:80;Style:""Format:""""#,###,##0"""";DataType:System.Double;TextAlign:RightCenter;"";}" & vbTab & _
            "5{Width:48;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & vbTab
        Me.c1fgMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c1fgMain.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.c1fgMain.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1fgMain.Location = New System.Drawing.Point(0, 40)
        Me.c1fgMain.Name = "c1fgMain"
        Me.c1fgMain.Rows.Count = 1
        Me.c1fgMain.Rows.DefaultSize = 19
        Me.c1fgMain.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.c1fgMain.Size = New System.Drawing.Size(650, 351)
        Me.c1fgMain.StyleInfo = "Normal{Font:Arial, 9.75pt;}" & vbTab & "Alternate{}" & vbTab & _
            "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & vbTab & _
            "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & vbTab & "Focus{}" & vbTab & "Editor{}" & vbTab & _
            "Search{BackColor:Highlight;ForeColor:HighlightText;}" & vbTab & "Frozen{BackColor:Beige;}" & vbTab & "NewRow{}" & vbTab & _
            "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & vbTab & "SelectedColumnHeader{}" & vbTab & _
            "SelectedRowHeader{}" & vbTab & "GrandTotal{BackColor:Black;ForeColor:White;}" & vbTab & _
            "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & _
            "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & _
            "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab
        Me.c1fgMain.TabIndex = 0
        '
        'c1fgSBL
        '
        Me.c1fgSBL.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.c1fgSBL.AllowEditing = False
        Me.c1fgSBL.ColumnInfo = "6,0,0,0,0,95,Columns:0{Width:80;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & vbTab & _
            "1{Width:176;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & vbTab & _
            "2{Width:64;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & vbTab & _
            "3{Width:80;Style:""Format:""""#,###,##0"""";DataType:System.Double;TextAlign:RightCenter;"";}" & vbTab & _
            "4{Width:80;Style:""Format:""""#,###,##0"""";DataType:System.Double;TextAlign:RightCenter;"";}" & vbTab & _
            "5{Width:48;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & vbTab
        Me.c1fgSBL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c1fgSBL.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.c1fgSBL.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1fgSBL.Location = New System.Drawing.Point(0, 40)
        Me.c1fgSBL.Name = "c1fgSBL"
        Me.c1fgSBL.Rows.Count = 1
        Me.c1fgSBL.Rows.DefaultSize = 19
        Me.c1fgSBL.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.c1fgSBL.Size = New System.Drawing.Size(650, 351)
        Me.c1fgSBL.StyleInfo = "Normal{Font:Arial, 9.75pt;}" & vbTab & "Alternate{}" & vbTab & _
            "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & vbTab & _
            "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & vbTab & "Focus{}" & vbTab & "Editor{}" & vbTab & _
            "Search{BackColor:Highlight;ForeColor:HighlightText;}" & vbTab & "Frozen{BackColor:Beige;}" & vbTab & "NewRow{}" & vbTab & _
            "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & vbTab & "SelectedColumnHeader{}" & vbTab & _
            "SelectedRowHeader{}" & vbTab & "GrandTotal{BackColor:Black;ForeColor:White;}" & vbTab & _
            "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & _
            "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & _
            "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab
        Me.c1fgSBL.TabIndex = 6
        '
        'frmAccounts
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(650, 391)
        Me.Controls.Add(Me.c1fgMain)
        Me.Controls.Add(Me.c1fgSBL)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAccounts"
        Me.ShowInTaskbar = False
        Me.Text = "frmAccounts"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        CType(Me.c1fgMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1fgSBL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents c1fgMain As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents c1fgSBL As C1.Win.C1FlexGrid.C1FlexGrid
End Class
