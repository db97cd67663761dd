<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlPortfolio
    Inherits System.Windows.Forms.UserControl

    'UserControl 重寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改
    '請不要使用程式碼編輯器進行修改
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.c1fgMain = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.btnSet1 = New System.Windows.Forms.Button()
        Me.btnShow1 = New System.Windows.Forms.Button()
        Me.btnSet2 = New System.Windows.Forms.Button()
        Me.btnShow2 = New System.Windows.Forms.Button()
        Me.labDisplay = New System.Windows.Forms.Label()
        Me.btnShow3 = New System.Windows.Forms.Button()
        Me.btnSet3 = New System.Windows.Forms.Button()
        CType(Me.c1fgMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'c1fgMain
        '
        Me.c1fgMain.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.c1fgMain.AllowEditing = False
        Me.c1fgMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.c1fgMain.ColumnInfo = "13,0,0,0,0,95,Columns:0{Width:28;AllowDragging:False;AllowEditing:False;Style:""DataType:System.Int32;TextAlign:RightCenter;"";StyleFixed:""ImageAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "1{Width:35;AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";StyleFixed:""ImageAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "2{Width:81;AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";StyleFixed:""ImageAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "3{Width:47;AllowDragging:False;AllowEditing:False;Style:""Format:""""#,##0.00#"""";DataType:System.Double;TextAlign:RightCenter;"";StyleFixed:""ImageAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "4{Width:47;AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";StyleFixed:""ImageAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "5{Width:46;AllowDragging:False;AllowEditing:False;Style:""Format:""""#,##0.00#"""";DataType:System.Double;TextAlign:RightCenter;"";StyleFixed:""ImageAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "6{Width:50;AllowDragging:False;AllowEditing:False;Style:""Format:""""#,##0.00#"""";DataType:System.Double;TextAlign:RightCenter;"";StyleFixed:""ImageAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "7{Width:62;AllowDragging:False;AllowEditing:False;Style:""Format:""""#,##0.00#"""";DataType:System.Double;TextAlign:RightCenter;"";StyleFixed:""ImageAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "8{Width:62;AllowDragging:False;AllowEditing:False;Style:""Format:""""#,##0.00#"""";DataType:System.Double;TextAlign:RightCenter;"";StyleFixed:""ImageAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "9{Width:62;AllowDragging:False;AllowEditing:False;Style:""Format:""""#,##0.00#"""";DataType:System.Double;TextAlign:RightCenter;"";StyleFixed:""ImageAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "10{Width:67;AllowDragging:False;Style:""Format:""""#,##0.00#"""";DataType:System.String;TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "11{Width:54;Style:""Format:""""#,###,###"""";DataType:System.Int32;TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "12{Width:40;Style:""DataType:System.String;TextAlign:LeftCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.c1fgMain.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.c1fgMain.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.c1fgMain.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1fgMain.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.c1fgMain.Location = New System.Drawing.Point(0, 56)
        Me.c1fgMain.Name = "c1fgMain"
        Me.c1fgMain.Rows.Count = 1
        Me.c1fgMain.Rows.DefaultSize = 19
        Me.c1fgMain.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.c1fgMain.Size = New System.Drawing.Size(648, 216)
        Me.c1fgMain.StyleInfo = "Normal{Font:Arial, 9.75pt;BackColor:255, 255, 221;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{BackColor:Window;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColor" & _
            ":Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLa" & _
            "yout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Window;ForeColor:WindowText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Searc" & _
            "h{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor:Ap" & _
            "pWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTot" & _
            "al{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeCol" & _
            "or:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "S" & _
            "ubtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Down{ForeColor:Red;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Up{Fo" & _
            "reColor:Green;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NoChange{ForeColor:Blue;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{BackColor:255, 192, 192;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{BackColor:255, 224, 192;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "3{BackColor:255, 255, 192;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{BackColor:192, 255, 192;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{BackColor:192, 255, 255;}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{BackColor:192, 19" & _
            "2, 255;}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{BackColor:255, 192, 255;}" & Global.Microsoft.VisualBasic.ChrW(9) & "8{BackColor:255, 128, 128;}" & Global.Microsoft.VisualBasic.ChrW(9) & "9{BackColor:255, 192, 128;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "10{BackColor:255, 255, 128;}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.c1fgMain.TabIndex = 0
        '
        'btnSet1
        '
        Me.btnSet1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSet1.Location = New System.Drawing.Point(208, 0)
        Me.btnSet1.Name = "btnSet1"
        Me.btnSet1.Size = New System.Drawing.Size(136, 24)
        Me.btnSet1.TabIndex = 1
        Me.btnSet1.Text = "Set User Define 1"
        '
        'btnShow1
        '
        Me.btnShow1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShow1.Location = New System.Drawing.Point(208, 24)
        Me.btnShow1.Name = "btnShow1"
        Me.btnShow1.Size = New System.Drawing.Size(136, 24)
        Me.btnShow1.TabIndex = 2
        Me.btnShow1.Text = "Show User Define 1"
        '
        'btnSet2
        '
        Me.btnSet2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSet2.Location = New System.Drawing.Point(360, 0)
        Me.btnSet2.Name = "btnSet2"
        Me.btnSet2.Size = New System.Drawing.Size(136, 24)
        Me.btnSet2.TabIndex = 3
        Me.btnSet2.Text = "Set User Define 2"
        '
        'btnShow2
        '
        Me.btnShow2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShow2.Location = New System.Drawing.Point(360, 24)
        Me.btnShow2.Name = "btnShow2"
        Me.btnShow2.Size = New System.Drawing.Size(136, 24)
        Me.btnShow2.TabIndex = 4
        Me.btnShow2.Text = "Show User Define 2"
        '
        'labDisplay
        '
        Me.labDisplay.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDisplay.ForeColor = System.Drawing.Color.DarkBlue
        Me.labDisplay.Location = New System.Drawing.Point(0, 0)
        Me.labDisplay.Name = "labDisplay"
        Me.labDisplay.Size = New System.Drawing.Size(192, 48)
        Me.labDisplay.TabIndex = 5
        Me.labDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnShow3
        '
        Me.btnShow3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShow3.Location = New System.Drawing.Point(512, 24)
        Me.btnShow3.Name = "btnShow3"
        Me.btnShow3.Size = New System.Drawing.Size(136, 24)
        Me.btnShow3.TabIndex = 7
        Me.btnShow3.Text = "Show User Define 3"
        '
        'btnSet3
        '
        Me.btnSet3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSet3.Location = New System.Drawing.Point(512, 0)
        Me.btnSet3.Name = "btnSet3"
        Me.btnSet3.Size = New System.Drawing.Size(136, 24)
        Me.btnSet3.TabIndex = 6
        Me.btnSet3.Text = "Set User Define 3"
        '
        'ctlPortfolio
        '
        Me.Controls.Add(Me.btnShow3)
        Me.Controls.Add(Me.btnSet3)
        Me.Controls.Add(Me.labDisplay)
        Me.Controls.Add(Me.btnShow2)
        Me.Controls.Add(Me.btnSet2)
        Me.Controls.Add(Me.btnShow1)
        Me.Controls.Add(Me.btnSet1)
        Me.Controls.Add(Me.c1fgMain)
        Me.Name = "ctlPortfolio"
        Me.Size = New System.Drawing.Size(648, 360)
        CType(Me.c1fgMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents c1fgMain As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnSet1 As System.Windows.Forms.Button
    Friend WithEvents btnShow1 As System.Windows.Forms.Button
    Friend WithEvents btnSet2 As System.Windows.Forms.Button
    Friend WithEvents btnShow2 As System.Windows.Forms.Button
    Friend WithEvents labDisplay As System.Windows.Forms.Label
    Friend WithEvents btnShow3 As System.Windows.Forms.Button
    Friend WithEvents btnSet3 As System.Windows.Forms.Button
End Class
