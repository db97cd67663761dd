<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmUserDefine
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.labSctyCode = New System.Windows.Forms.Label
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnRemove = New System.Windows.Forms.Button
        Me.c1fgList = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.btnConfirm = New System.Windows.Forms.Button
        Me.btnRemoveAll = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.labWarning = New System.Windows.Forms.Label
        Me.txtSctycode = New ctlHighLightTextBox
        CType(Me.c1fgList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'labSctyCode
        '
        Me.labSctyCode.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSctyCode.Location = New System.Drawing.Point(0, 0)
        Me.labSctyCode.Name = "labSctyCode"
        Me.labSctyCode.Size = New System.Drawing.Size(78, 23)
        Me.labSctyCode.TabIndex = 0
        Me.labSctyCode.Text = "SCTY"
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Location = New System.Drawing.Point(80, 24)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(72, 28)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "Add >>"
        '
        'btnRemove
        '
        Me.btnRemove.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemove.Location = New System.Drawing.Point(80, 56)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(72, 28)
        Me.btnRemove.TabIndex = 3
        Me.btnRemove.Text = "Remove"
        '
        'c1fgList
        '
        Me.c1fgList.ColumnInfo = "3,0,0,0,0,95,Columns:0{Width:48;AllowDragging:False;AllowResizing:False;Style:""" & _
            "DataType:System.Int32;TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:57;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:42;Style:""ComboL" & _
            "ist:""""|0|1|2|3|4|5|6|7|8|9|10"""";DataType:System.Int32;TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.c1fgList.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1fgList.Location = New System.Drawing.Point(152, 0)
        Me.c1fgList.Name = "c1fgList"
        Me.c1fgList.Rows.Count = 1
        Me.c1fgList.Rows.DefaultSize = 19
        Me.c1fgList.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.c1fgList.Size = New System.Drawing.Size(152, 224)
        Me.c1fgList.StyleInfo = "Normal{Font:Arial, 9.75pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgList.TabIndex = 4
        '
        'btnConfirm
        '
        Me.btnConfirm.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfirm.Location = New System.Drawing.Point(8, 232)
        Me.btnConfirm.Name = "btnConfirm"
        Me.btnConfirm.Size = New System.Drawing.Size(120, 37)
        Me.btnConfirm.TabIndex = 5
        Me.btnConfirm.Text = "Save"
        '
        'btnRemoveAll
        '
        Me.btnRemoveAll.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveAll.Location = New System.Drawing.Point(0, 88)
        Me.btnRemoveAll.Name = "btnRemoveAll"
        Me.btnRemoveAll.Size = New System.Drawing.Size(152, 28)
        Me.btnRemoveAll.TabIndex = 6
        Me.btnRemoveAll.Text = "Remove All"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(184, 232)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(120, 37)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Close"
        '
        'labWarning
        '
        Me.labWarning.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labWarning.ForeColor = System.Drawing.Color.Red
        Me.labWarning.Location = New System.Drawing.Point(0, 120)
        Me.labWarning.Name = "labWarning"
        Me.labWarning.Size = New System.Drawing.Size(152, 104)
        Me.labWarning.TabIndex = 8
        Me.labWarning.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSctycode
        '
        Me.txtSctycode.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSctycode.Location = New System.Drawing.Point(0, 24)
        Me.txtSctycode.MaxLength = 5
        Me.txtSctycode.Name = "txtSctycode"
        Me.txtSctycode.Size = New System.Drawing.Size(80, 25)
        Me.txtSctycode.TabIndex = 9
        Me.txtSctycode.Text = ""
        '
        'frmUserDefine
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(306, 275)
        Me.Controls.Add(Me.txtSctycode)
        Me.Controls.Add(Me.c1fgList)
        Me.Controls.Add(Me.labWarning)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnRemoveAll)
        Me.Controls.Add(Me.btnConfirm)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.labSctyCode)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUserDefine"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "PELDEVIO.Net 1.0.0.0"
        CType(Me.c1fgList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents labSctyCode As System.Windows.Forms.Label
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents c1fgList As C1.Win.C1FlexGrid.C1FlexGrid
  Friend WithEvents btnConfirm As System.Windows.Forms.Button
  Friend WithEvents btnRemoveAll As System.Windows.Forms.Button
  Friend WithEvents btnCancel As System.Windows.Forms.Button
  Friend WithEvents labWarning As System.Windows.Forms.Label
  Friend WithEvents txtSctycode As ctlHighLightTextBox
End Class
