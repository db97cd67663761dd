<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlFutures
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents c1fgDepth As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cbbComm As System.Windows.Forms.ComboBox
    Friend WithEvents cbbMonth As System.Windows.Forms.ComboBox
    Friend WithEvents c1fgList As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents c1fgDetails As C1.Win.C1FlexGrid.C1FlexGrid

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents labComm As System.Windows.Forms.Label
    Friend WithEvents labMonth As System.Windows.Forms.Label
    Friend WithEvents labCommD As System.Windows.Forms.Label
    Friend WithEvents labMonthD As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.c1fgDepth = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.cbbComm = New System.Windows.Forms.ComboBox()
        Me.cbbMonth = New System.Windows.Forms.ComboBox()
        Me.labCommD = New System.Windows.Forms.Label()
        Me.c1fgList = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.c1fgDetails = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.labComm = New System.Windows.Forms.Label()
        Me.labMonth = New System.Windows.Forms.Label()
        Me.labMonthD = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.c1fgDepth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1fgList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1fgDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'c1fgDepth
        '
        Me.c1fgDepth.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.c1fgDepth.AllowEditing = False
        Me.c1fgDepth.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.c1fgDepth.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.c1fgDepth.BackColor = System.Drawing.Color.White
        Me.c1fgDepth.ColumnInfo = "10,0,0,0,0,95,Columns:0{Width:60;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:60;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:60;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:60;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:60;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:60;" & _
        "}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Width:60;}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Width:60;}" & Global.Microsoft.VisualBasic.ChrW(9) & "8{Width:60;}" & Global.Microsoft.VisualBasic.ChrW(9) & "9{Width:60;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgDepth.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.c1fgDepth.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1fgDepth.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.c1fgDepth.Location = New System.Drawing.Point(0, 0)
        Me.c1fgDepth.Name = "c1fgDepth"
        Me.c1fgDepth.Rows.Count = 3
        Me.c1fgDepth.Rows.DefaultSize = 19
        Me.c1fgDepth.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.c1fgDepth.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.c1fgDepth.Size = New System.Drawing.Size(608, 64)
        Me.c1fgDepth.StyleInfo = "Normal{Font:Arial, 9.75pt, style=Bold;BackColor:White;TextAlign:CenterCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Alternate{BackColor:AntiqueWhite;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Bid{Font:Arial, 12pt, style=Bold;ForeColor:20, 20, 220;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Ask{Font:Arial, 12pt, style=Bold;ForeColor:220, 20, 20;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgDepth.TabIndex = 0
        '
        'cbbComm
        '
        Me.cbbComm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbComm.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbbComm.Location = New System.Drawing.Point(400, 112)
        Me.cbbComm.Name = "cbbComm"
        Me.cbbComm.Size = New System.Drawing.Size(48, 24)
        Me.cbbComm.TabIndex = 1
        '
        'cbbMonth
        '
        Me.cbbMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbMonth.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbbMonth.Location = New System.Drawing.Point(520, 112)
        Me.cbbMonth.Name = "cbbMonth"
        Me.cbbMonth.Size = New System.Drawing.Size(88, 24)
        Me.cbbMonth.TabIndex = 2
        '
        'labCommD
        '
        Me.labCommD.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCommD.Location = New System.Drawing.Point(0, 112)
        Me.labCommD.Name = "labCommD"
        Me.labCommD.Size = New System.Drawing.Size(128, 24)
        Me.labCommD.TabIndex = 3
        '
        'c1fgList
        '
        Me.c1fgList.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.c1fgList.AllowEditing = False
        Me.c1fgList.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.c1fgList.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.c1fgList.BackColor = System.Drawing.Color.White
        Me.c1fgList.ColumnInfo = "8,0,0,0,0,95,Columns:0{Width:75;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:75;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:75;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:75;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:75;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:75;" & _
        "}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Width:75;}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Width:75;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgList.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.c1fgList.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1fgList.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.c1fgList.Location = New System.Drawing.Point(0, 144)
        Me.c1fgList.Name = "c1fgList"
        Me.c1fgList.Rows.Count = 8
        Me.c1fgList.Rows.DefaultSize = 19
        Me.c1fgList.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.c1fgList.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.c1fgList.Size = New System.Drawing.Size(608, 160)
        Me.c1fgList.StyleInfo = "Normal{Font:Arial, 9.75pt;BackColor:White;TextAlign:CenterCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Alternate{BackColor:AntiqueWhite;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Index{BackColor:235, 235, 255;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgList.TabIndex = 4
        '
        'c1fgDetails
        '
        Me.c1fgDetails.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.c1fgDetails.AllowEditing = False
        Me.c1fgDetails.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.c1fgDetails.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.c1fgDetails.ColumnInfo = "5,0,0,0,0,95,Columns:0{Width:120;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:120;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:120;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:120;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:120;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgDetails.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1fgDetails.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.c1fgDetails.Location = New System.Drawing.Point(0, 72)
        Me.c1fgDetails.Name = "c1fgDetails"
        Me.c1fgDetails.Rows.Count = 2
        Me.c1fgDetails.Rows.DefaultSize = 19
        Me.c1fgDetails.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.c1fgDetails.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.c1fgDetails.Size = New System.Drawing.Size(608, 40)
        Me.c1fgDetails.StyleInfo = "Normal{Font:Arial, 9.75pt;TextAlign:CenterCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgDetails.TabIndex = 5
        '
        'labComm
        '
        Me.labComm.Location = New System.Drawing.Point(352, 112)
        Me.labComm.Name = "labComm"
        Me.labComm.Size = New System.Drawing.Size(48, 24)
        Me.labComm.TabIndex = 6
        Me.labComm.Text = "Type"
        Me.labComm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labMonth
        '
        Me.labMonth.Location = New System.Drawing.Point(464, 112)
        Me.labMonth.Name = "labMonth"
        Me.labMonth.Size = New System.Drawing.Size(56, 24)
        Me.labMonth.TabIndex = 7
        Me.labMonth.Text = "Month"
        Me.labMonth.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labMonthD
        '
        Me.labMonthD.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMonthD.Location = New System.Drawing.Point(128, 112)
        Me.labMonthD.Name = "labMonthD"
        Me.labMonthD.Size = New System.Drawing.Size(80, 24)
        Me.labMonthD.TabIndex = 8
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(608, 304)
        Me.Panel1.TabIndex = 9
        '
        'ctlFutures
        '
        Me.Controls.Add(Me.labMonthD)
        Me.Controls.Add(Me.labMonth)
        Me.Controls.Add(Me.labComm)
        Me.Controls.Add(Me.c1fgDetails)
        Me.Controls.Add(Me.c1fgList)
        Me.Controls.Add(Me.labCommD)
        Me.Controls.Add(Me.cbbMonth)
        Me.Controls.Add(Me.cbbComm)
        Me.Controls.Add(Me.c1fgDepth)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "ctlFutures"
        Me.Size = New System.Drawing.Size(608, 304)
        CType(Me.c1fgDepth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1fgList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1fgDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
