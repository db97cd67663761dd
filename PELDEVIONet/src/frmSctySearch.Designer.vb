Partial Public Class frmSctySearch
    Inherits PELDEVIO.Net.frmTransparentMoveResize

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtSctySearch As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents c1fgSctyList As C1.Win.C1FlexGrid.C1FlexGrid
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.c1fgSctyList = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.txtSctySearch = New System.Windows.Forms.TextBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSelect = New System.Windows.Forms.Button()
        CType(Me.c1fgSctyList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'c1fgSctyList
        '
        Me.c1fgSctyList.ColumnInfo = "2,0,0,0,0,95,Columns:0{Width:80;AllowResizing:False;AllowEditing:False;Style:""Dat" & _
        "aType:System.Int32;TextAlign:RightCenter;"";}" & vbTab & "1{Width:376;AllowResizing:False" & _
        ";AllowEditing:False;}" & vbTab
        Me.c1fgSctyList.Location = New System.Drawing.Point(0, 40)
        Me.c1fgSctyList.Name = "c1fgSctyList"
        Me.c1fgSctyList.Rows.Count = 1
        Me.c1fgSctyList.Rows.DefaultSize = 19
        Me.c1fgSctyList.Size = New System.Drawing.Size(496, 408)
        Me.c1fgSctyList.StyleInfo = "Normal{Font:Arial, 9.75pt;}" & vbTab & "Alternate{}" & vbTab & "Fixed{BackColor:Control;ForeColor:Cont" & _
        "rolText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & vbTab & "Highlight{B" & _
        "ackColor:Highlight;ForeColor:HighlightText;}" & vbTab & "Focus{}" & vbTab & "Editor{}" & vbTab & "Search{BackCo" & _
        "lor:Highlight;ForeColor:HighlightText;}" & vbTab & "Frozen{BackColor:Beige;}" & vbTab & "NewRow{}" & vbTab & "Em" & _
        "ptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & vbTab & "SelectedCol" & _
        "umnHeader{}" & vbTab & "SelectedRowHeader{}" & vbTab & "GrandTotal{BackColor:Black;ForeColor:White;}" & vbTab & _
        "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal1{BackColor:ControlDa" & _
        "rkDark;ForeColor:White;}" & vbTab & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Sub" & _
        "total3{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal4{BackColor:ControlDark" & _
        "Dark;ForeColor:White;}" & vbTab & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab
        Me.c1fgSctyList.TabIndex = 1
        '
        'txtSctySearch
        '
        Me.txtSctySearch.Location = New System.Drawing.Point(8, 8)
        Me.txtSctySearch.Name = "txtSctySearch"
        Me.txtSctySearch.Size = New System.Drawing.Size(168, 22)
        Me.txtSctySearch.TabIndex = 0
        Me.txtSctySearch.Text = ""
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.SystemColors.Control
        Me.btnClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(352, 8)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(88, 24)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        '
        'btnSelect
        '
        Me.btnSelect.BackColor = System.Drawing.SystemColors.Control
        Me.btnSelect.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelect.Location = New System.Drawing.Point(224, 8)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(88, 24)
        Me.btnSelect.TabIndex = 2
        Me.btnSelect.Text = "Select"
        '
        'frmSctySearch
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(496, 454)
        Me.Controls.Add(Me.c1fgSctyList)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.txtSctySearch)
        Me.Name = "frmSctySearch"
        Me.Text = "PELDEVIO.NET 1.0.0.0"
        CType(Me.c1fgSctyList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
