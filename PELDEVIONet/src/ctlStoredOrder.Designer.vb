<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class ctlStoredOrder
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnSubmit As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ctlStoredOrder))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnRemove = New System.Windows.Forms.Button
        Me.c1fgMain = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.btnSubmit = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnRemoveAll = New System.Windows.Forms.Button
        Me.btnAmend = New System.Windows.Forms.Button
        CType(Me.c1fgMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(18, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.DarkRed
        '
        'btnRemove
        '
        Me.btnRemove.BackColor = System.Drawing.SystemColors.Control
        Me.btnRemove.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemove.Location = New System.Drawing.Point(8, 8)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(72, 24)
        Me.btnRemove.TabIndex = 20
        Me.btnRemove.Text = "Remove"
        '
        'c1fgMain
        '
        Me.c1fgMain.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.c1fgMain.ColumnInfo = "10,1,0,0,0,95,Columns:0{Visible:False;Style:""DataType:System.Int32;TextAlign:RightCenter;"";}" & vbTab & _
            "1{Width:64;Caption:""ACCode"";AllowDragging:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & vbTab & _
            "2{Width:80;Caption:""Name"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & vbTab & _
            "3{Width:64;Caption:""Stock"";AllowDragging:False;Style:""DataType:System.Int32;TextAlign:RightCenter;"";}" & vbTab & _
            "4{Width:64;Caption:""Price"";AllowDragging:False;Style:""DataType:System.Double;TextAlign:RightCenter;"";}" & vbTab & _
            "5{Width:64;Caption:""Bid Qty"";AllowDragging:False;Style:""TextAlign:GeneralCenter;"";}" & vbTab & _
            "6{Width:64;Caption:""Ask Qty"";AllowDragging:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & vbTab & _
            "7{Width:64;Caption:""Side"";Visible:False;AllowDragging:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & vbTab & _
            "8{Width:64;Caption:""Type"";AllowDragging:False;Style:""ComboList:""""|E|S|I|A"""";"";}" & vbTab & _
            "9{Width:64;Caption:""DSI"";AllowDragging:False;Style:""EditMask:""""L"""";ComboList:""""|T|F"""";"";}" & vbTab
        Me.c1fgMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c1fgMain.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.c1fgMain.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.c1fgMain.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1fgMain.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Always
        Me.c1fgMain.Location = New System.Drawing.Point(0, 0)
        Me.c1fgMain.Name = "c1fgMain"
        Me.c1fgMain.Rows.Count = 1
        Me.c1fgMain.Rows.DefaultSize = 19
        Me.c1fgMain.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.c1fgMain.Size = New System.Drawing.Size(544, 344)
        Me.c1fgMain.StyleInfo = "Normal{Font:Arial, 9.75pt;BackColor:AppWorkspace;}" & vbTab & _
            "Alternate{BackColor:255, 255, 221;}" & vbTab & _
            "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & vbTab & _
            "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & vbTab & _
            "Focus{}" & vbTab & _
            "Editor{}" & vbTab & _
            "Search{BackColor:Highlight;ForeColor:HighlightText;}" & vbTab & _
            "Frozen{BackColor:Beige;}" & vbTab & _
            "NewRow{}" & vbTab & _
            "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & vbTab & _
            "SelectedColumnHeader{}" & vbTab & _
            "SelectedRowHeader{}" & vbTab & _
            "GrandTotal{BackColor:Black;ForeColor:White;}" & vbTab & _
            "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & _
            "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & _
            "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & _
            "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & _
            "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & _
            "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & _
            "Bid{BackColor:255, 192, 192;}" & vbTab & _
            "Ask{BackColor:255, 255, 192;}" & vbTab
        Me.c1fgMain.TabIndex = 2
        '
        'btnSubmit
        '
        Me.btnSubmit.BackColor = System.Drawing.SystemColors.Control
        Me.btnSubmit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSubmit.Location = New System.Drawing.Point(280, 8)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(72, 24)
        Me.btnSubmit.TabIndex = 19
        Me.btnSubmit.Text = "Submit"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnRemoveAll)
        Me.Panel1.Controls.Add(Me.btnRemove)
        Me.Panel1.Controls.Add(Me.btnAmend)
        Me.Panel1.Controls.Add(Me.btnSubmit)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(0, 344)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(544, 40)
        Me.Panel1.TabIndex = 21
        '
        'btnRemoveAll
        '
        Me.btnRemoveAll.BackColor = System.Drawing.SystemColors.Control
        Me.btnRemoveAll.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveAll.Location = New System.Drawing.Point(80, 8)
        Me.btnRemoveAll.Name = "btnRemoveAll"
        Me.btnRemoveAll.Size = New System.Drawing.Size(56, 24)
        Me.btnRemoveAll.TabIndex = 22
        Me.btnRemoveAll.Text = "All"
        '
        'btnAmend
        '
        Me.btnAmend.BackColor = System.Drawing.SystemColors.Control
        Me.btnAmend.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAmend.Location = New System.Drawing.Point(176, 8)
        Me.btnAmend.Name = "btnAmend"
        Me.btnAmend.Size = New System.Drawing.Size(72, 24)
        Me.btnAmend.TabIndex = 21
        Me.btnAmend.Text = "Amend"
        '
        'ctlStoredOrder
        '
        Me.Controls.Add(Me.c1fgMain)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctlStoredOrder"
        Me.Size = New System.Drawing.Size(544, 384)
        CType(Me.c1fgMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnAmend As System.Windows.Forms.Button
    Friend WithEvents btnRemoveAll As System.Windows.Forms.Button
    Friend WithEvents c1fgMain As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
