<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlWarrant
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cbbStkCode As System.Windows.Forms.ComboBox
    Friend WithEvents gbUnderlying As System.Windows.Forms.GroupBox
    Friend WithEvents c1fgUnderlying As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents rbtnHHI As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnHSI As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnStock As System.Windows.Forms.RadioButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents gbCallPut As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnCall As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnPut As System.Windows.Forms.RadioButton
    Friend WithEvents gbIssuer As System.Windows.Forms.GroupBox
    Friend WithEvents c1fgWarrant As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cbbPage As System.Windows.Forms.ComboBox
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents cbbIssuer As System.Windows.Forms.ComboBox
    Friend WithEvents gbPage As System.Windows.Forms.GroupBox
    Friend WithEvents cbSelect As System.Windows.Forms.CheckBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ctlWarrant))
        Me.c1fgWarrant = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.c1fgUnderlying = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.cbbPage = New System.Windows.Forms.ComboBox
        Me.btnPrev = New System.Windows.Forms.Button
        Me.cbbStkCode = New System.Windows.Forms.ComboBox
        Me.gbUnderlying = New System.Windows.Forms.GroupBox
        Me.rbtnHHI = New System.Windows.Forms.RadioButton
        Me.rbtnHSI = New System.Windows.Forms.RadioButton
        Me.rbtnStock = New System.Windows.Forms.RadioButton
        Me.gbPage = New System.Windows.Forms.GroupBox
        Me.btnNext = New System.Windows.Forms.Button
        Me.gbCallPut = New System.Windows.Forms.GroupBox
        Me.rbtnPut = New System.Windows.Forms.RadioButton
        Me.rbtnCall = New System.Windows.Forms.RadioButton
        Me.gbIssuer = New System.Windows.Forms.GroupBox
        Me.cbbIssuer = New System.Windows.Forms.ComboBox
        Me.cbSelect = New System.Windows.Forms.CheckBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.c1fgWarrant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1fgUnderlying, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbUnderlying.SuspendLayout()
        Me.gbPage.SuspendLayout()
        Me.gbCallPut.SuspendLayout()
        Me.gbIssuer.SuspendLayout()
        Me.SuspendLayout()
        '
        'c1fgWarrant
        '
        Me.c1fgWarrant.ColumnInfo = "15,0,0,0,0,95,Columns:0{Width:58;AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:58;AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Widt" & _
            "h:58;AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:58;AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width" & _
            ":58;AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:58;AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Width" & _
            ":58;AllowDragging:False;AllowEditing:False;Style:""TextAlign:GeneralCenter;""" & _
            ";}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Width:58;AllowDragging:False;AllowEditing:False;Style:""TextAlign:GeneralCenter;ImageAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "8{Width:58;AllowDraggin" & _
            "g:False;AllowEditing:False;Style:""TextAlign:GeneralCenter;""" & _
            ";}" & Global.Microsoft.VisualBasic.ChrW(9) & "9{Width:58;AllowDragging:False;AllowEditing:False;Style:""TextAlign:GeneralCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "10{Width:58;AllowDragging:False;Allo" & _
            "wEditing:False;Style:""TextAlign:RightCenter;"";StyleFixed:""TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "11{Width:45;Style:""Format:""""0.00" & _
            "%"""";DataType:System.Double;TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "12{Width:52;Style:""Format:""""0.00"""";DataType:System.Double;TextAlign:RightCent" & _
            "er;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "13{Width:43;Style:""Format:""""0.00%"""";DataType:System.Double;TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "14{Width:49;Style:""Form" & _
            "at:""""0.00%"""";DataType:System.Double;TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgWarrant.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.c1fgWarrant.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.c1fgWarrant.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1fgWarrant.Location = New System.Drawing.Point(0, 104)
        Me.c1fgWarrant.Name = "c1fgWarrant"
        Me.c1fgWarrant.Rows.Count = 1
        Me.c1fgWarrant.Rows.DefaultSize = 19
        Me.c1fgWarrant.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.c1fgWarrant.Size = New System.Drawing.Size(648, 256)
        Me.c1fgWarrant.StyleInfo = "Normal{Font:Arial, 9.75pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{BackColor:Window;ForeColor:WindowText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Highlight{BackColor:Window;ForeColor:WindowText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{BackColor:Window;ForeColor:WindowText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgWarrant.TabIndex = 0
        '
        'c1fgUnderlying
        '
        Me.c1fgUnderlying.ColumnInfo = "10,0,0,0,0,95,Columns:0{Width:64;AllowSorting:False;AllowDragging:False;AllowEdit" & _
            "ing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:64;AllowSorting:False;AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:64;AllowSortin" & _
            "g:False;AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:64;AllowSorting:False;AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Wid" & _
            "th:64;AllowSorting:False;AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:64;AllowSorting:False;AllowDragging:False;AllowEditing:False" & _
            ";}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Width:64;AllowSorting:False;AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Width:64;AllowSorting:False;AllowDrag" & _
            "ging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "8{Width:64;AllowSorting:False;AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "9{Width:64;" & _
            "AllowSorting:False;AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgUnderlying.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.c1fgUnderlying.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1fgUnderlying.Location = New System.Drawing.Point(0, 56)
        Me.c1fgUnderlying.Name = "c1fgUnderlying"
        Me.c1fgUnderlying.Rows.Count = 1
        Me.c1fgUnderlying.Rows.DefaultSize = 19
        Me.c1fgUnderlying.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.c1fgUnderlying.Size = New System.Drawing.Size(648, 40)
        Me.c1fgUnderlying.StyleInfo = "Normal{Font:Arial, 9.75pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Highlight{BackColor:Window;ForeColor:WindowText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgUnderlying.TabIndex = 1
        '
        'cbbPage
        '
        Me.cbbPage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbPage.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbbPage.Location = New System.Drawing.Point(48, 16)
        Me.cbbPage.Name = "cbbPage"
        Me.cbbPage.Size = New System.Drawing.Size(48, 22)
        Me.cbbPage.TabIndex = 2
        '
        'btnPrev
        '
        Me.btnPrev.BackColor = System.Drawing.SystemColors.Control
        Me.btnPrev.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrev.Location = New System.Drawing.Point(8, 16)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(32, 24)
        Me.btnPrev.TabIndex = 4
        Me.btnPrev.Text = "<"
        '
        'cbbStkCode
        '
        Me.cbbStkCode.DropDownWidth = 56
        Me.cbbStkCode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbbStkCode.Location = New System.Drawing.Point(64, 16)
        Me.cbbStkCode.Name = "cbbStkCode"
        Me.cbbStkCode.Size = New System.Drawing.Size(56, 22)
        Me.cbbStkCode.TabIndex = 5
        '
        'gbUnderlying
        '
        Me.gbUnderlying.Controls.Add(Me.rbtnHHI)
        Me.gbUnderlying.Controls.Add(Me.rbtnHSI)
        Me.gbUnderlying.Controls.Add(Me.rbtnStock)
        Me.gbUnderlying.Controls.Add(Me.cbbStkCode)
        Me.gbUnderlying.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbUnderlying.Location = New System.Drawing.Point(0, 0)
        Me.gbUnderlying.Name = "gbUnderlying"
        Me.gbUnderlying.Size = New System.Drawing.Size(224, 48)
        Me.gbUnderlying.TabIndex = 14
        Me.gbUnderlying.TabStop = False
        Me.gbUnderlying.Text = "Underlying"
        '
        'rbtnHHI
        '
        Me.rbtnHHI.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnHHI.Location = New System.Drawing.Point(168, 16)
        Me.rbtnHHI.Name = "rbtnHHI"
        Me.rbtnHHI.Size = New System.Drawing.Size(48, 24)
        Me.rbtnHHI.TabIndex = 8
        Me.rbtnHHI.Text = "HHI"
        '
        'rbtnHSI
        '
        Me.rbtnHSI.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnHSI.Location = New System.Drawing.Point(120, 16)
        Me.rbtnHSI.Name = "rbtnHSI"
        Me.rbtnHSI.Size = New System.Drawing.Size(48, 24)
        Me.rbtnHSI.TabIndex = 7
        Me.rbtnHSI.Text = "HSI"
        '
        'rbtnStock
        '
        Me.rbtnStock.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnStock.Location = New System.Drawing.Point(8, 16)
        Me.rbtnStock.Name = "rbtnStock"
        Me.rbtnStock.Size = New System.Drawing.Size(56, 24)
        Me.rbtnStock.TabIndex = 6
        Me.rbtnStock.Text = "Stock"
        '
        'gbPage
        '
        Me.gbPage.BackColor = System.Drawing.SystemColors.Control
        Me.gbPage.Controls.Add(Me.btnNext)
        Me.gbPage.Controls.Add(Me.cbbPage)
        Me.gbPage.Controls.Add(Me.btnPrev)
        Me.gbPage.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbPage.Location = New System.Drawing.Point(496, 0)
        Me.gbPage.Name = "gbPage"
        Me.gbPage.Size = New System.Drawing.Size(144, 48)
        Me.gbPage.TabIndex = 16
        Me.gbPage.TabStop = False
        Me.gbPage.Text = "Page"
        '
        'btnNext
        '
        Me.btnNext.BackColor = System.Drawing.SystemColors.Control
        Me.btnNext.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNext.Location = New System.Drawing.Point(104, 16)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(32, 24)
        Me.btnNext.TabIndex = 3
        Me.btnNext.Text = ">"
        '
        'gbCallPut
        '
        Me.gbCallPut.Controls.Add(Me.rbtnPut)
        Me.gbCallPut.Controls.Add(Me.rbtnCall)
        Me.gbCallPut.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbCallPut.Location = New System.Drawing.Point(224, 0)
        Me.gbCallPut.Name = "gbCallPut"
        Me.gbCallPut.Size = New System.Drawing.Size(120, 48)
        Me.gbCallPut.TabIndex = 17
        Me.gbCallPut.TabStop = False
        Me.gbCallPut.Text = "Call/Put"
        '
        'rbtnPut
        '
        Me.rbtnPut.BackColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(101, Byte), Integer))
        Me.rbtnPut.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnPut.Location = New System.Drawing.Point(64, 16)
        Me.rbtnPut.Name = "rbtnPut"
        Me.rbtnPut.Size = New System.Drawing.Size(48, 24)
        Me.rbtnPut.TabIndex = 1
        Me.rbtnPut.Text = "Put"
        '
        'rbtnCall
        '
        Me.rbtnCall.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(75, Byte), Integer))
        Me.rbtnCall.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnCall.Location = New System.Drawing.Point(8, 16)
        Me.rbtnCall.Name = "rbtnCall"
        Me.rbtnCall.Size = New System.Drawing.Size(48, 24)
        Me.rbtnCall.TabIndex = 0
        Me.rbtnCall.Text = "Call"
        '
        'gbIssuer
        '
        Me.gbIssuer.Controls.Add(Me.cbbIssuer)
        Me.gbIssuer.Controls.Add(Me.cbSelect)
        Me.gbIssuer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbIssuer.Location = New System.Drawing.Point(344, 0)
        Me.gbIssuer.Name = "gbIssuer"
        Me.gbIssuer.Size = New System.Drawing.Size(152, 48)
        Me.gbIssuer.TabIndex = 18
        Me.gbIssuer.TabStop = False
        Me.gbIssuer.Text = "Issuer"
        '
        'cbbIssuer
        '
        Me.cbbIssuer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbIssuer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbbIssuer.Location = New System.Drawing.Point(64, 16)
        Me.cbbIssuer.Name = "cbbIssuer"
        Me.cbbIssuer.Size = New System.Drawing.Size(80, 22)
        Me.cbbIssuer.TabIndex = 1
        '
        'cbSelect
        '
        Me.cbSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSelect.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSelect.Location = New System.Drawing.Point(8, 16)
        Me.cbSelect.Name = "cbSelect"
        Me.cbSelect.Size = New System.Drawing.Size(56, 24)
        Me.cbSelect.TabIndex = 0
        Me.cbSelect.Text = "Select"
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'ctlWarrant
        '
        Me.Controls.Add(Me.gbIssuer)
        Me.Controls.Add(Me.gbCallPut)
        Me.Controls.Add(Me.gbPage)
        Me.Controls.Add(Me.gbUnderlying)
        Me.Controls.Add(Me.c1fgUnderlying)
        Me.Controls.Add(Me.c1fgWarrant)
        Me.Name = "ctlWarrant"
        Me.Size = New System.Drawing.Size(648, 360)
        CType(Me.c1fgWarrant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1fgUnderlying, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbUnderlying.ResumeLayout(False)
        Me.gbPage.ResumeLayout(False)
        Me.gbCallPut.ResumeLayout(False)
        Me.gbIssuer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
