<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmToff
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtFirst = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lstToff = New System.Windows.Forms.ListBox
        Me.txtLast = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.numLv = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.numAmity = New System.Windows.Forms.NumericUpDown
        Me.Label34 = New System.Windows.Forms.Label
        Me.numY = New System.Windows.Forms.NumericUpDown
        Me.Label36 = New System.Windows.Forms.Label
        Me.numX = New System.Windows.Forms.NumericUpDown
        Me.btnSave = New System.Windows.Forms.Button
        Me.picFace = New System.Windows.Forms.PictureBox
        Me.numPic = New System.Windows.Forms.NumericUpDown
        Me.picPlace = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.numState = New System.Windows.Forms.NumericUpDown
        Me.btnNone = New System.Windows.Forms.Button
        Me.btnSelect = New System.Windows.Forms.Button
        Me.numMap = New System.Windows.Forms.NumericUpDown
        Me.txtJob = New System.Windows.Forms.TextBox
        Me.txtMemo = New System.Windows.Forms.TextBox
        Me.lblMemo = New System.Windows.Forms.Label
        Me.txtTown = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        CType(Me.numLv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAmity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPlace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtFirst
        '
        Me.txtFirst.Location = New System.Drawing.Point(255, 12)
        Me.txtFirst.Name = "txtFirst"
        Me.txtFirst.Size = New System.Drawing.Size(80, 20)
        Me.txtFirst.TabIndex = 17
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(218, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "姓名"
        '
        'lstToff
        '
        Me.lstToff.FormattingEnabled = True
        Me.lstToff.Location = New System.Drawing.Point(12, 12)
        Me.lstToff.Name = "lstToff"
        Me.lstToff.Size = New System.Drawing.Size(130, 251)
        Me.lstToff.TabIndex = 13
        '
        'txtLast
        '
        Me.txtLast.Location = New System.Drawing.Point(341, 12)
        Me.txtLast.Name = "txtLast"
        Me.txtLast.Size = New System.Drawing.Size(117, 20)
        Me.txtLast.TabIndex = 26
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(218, 68)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 13)
        Me.Label4.TabIndex = 119
        Me.Label4.Text = "职业"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(341, 68)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(31, 13)
        Me.Label16.TabIndex = 121
        Me.Label16.Text = "等级"
        '
        'numLv
        '
        Me.numLv.Location = New System.Drawing.Point(378, 64)
        Me.numLv.Name = "numLv"
        Me.numLv.Size = New System.Drawing.Size(80, 20)
        Me.numLv.TabIndex = 120
        Me.numLv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(341, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 123
        Me.Label5.Text = "好感"
        '
        'numAmity
        '
        Me.numAmity.Location = New System.Drawing.Point(378, 38)
        Me.numAmity.Name = "numAmity"
        Me.numAmity.Size = New System.Drawing.Size(80, 20)
        Me.numAmity.TabIndex = 122
        Me.numAmity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(341, 120)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(31, 13)
        Me.Label34.TabIndex = 128
        Me.Label34.Text = "地图"
        '
        'numY
        '
        Me.numY.Location = New System.Drawing.Point(421, 142)
        Me.numY.Name = "numY"
        Me.numY.Size = New System.Drawing.Size(37, 20)
        Me.numY.TabIndex = 126
        Me.numY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(341, 146)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(30, 13)
        Me.Label36.TabIndex = 125
        Me.Label36.Text = "(X,Y)"
        '
        'numX
        '
        Me.numX.Location = New System.Drawing.Point(378, 142)
        Me.numX.Name = "numX"
        Me.numX.Size = New System.Drawing.Size(37, 20)
        Me.numX.TabIndex = 124
        Me.numX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnSave
        '
        Me.btnSave.Enabled = False
        Me.btnSave.Location = New System.Drawing.Point(383, 235)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 131
        Me.btnSave.Text = "保存"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'picFace
        '
        Me.picFace.Location = New System.Drawing.Point(148, 12)
        Me.picFace.Name = "picFace"
        Me.picFace.Size = New System.Drawing.Size(64, 80)
        Me.picFace.TabIndex = 132
        Me.picFace.TabStop = False
        '
        'numPic
        '
        Me.numPic.Location = New System.Drawing.Point(255, 38)
        Me.numPic.Name = "numPic"
        Me.numPic.Size = New System.Drawing.Size(80, 20)
        Me.numPic.TabIndex = 133
        Me.numPic.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'picPlace
        '
        Me.picPlace.Location = New System.Drawing.Point(148, 98)
        Me.picPlace.Name = "picPlace"
        Me.picPlace.Size = New System.Drawing.Size(184, 128)
        Me.picPlace.TabIndex = 134
        Me.picPlace.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(218, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 135
        Me.Label1.Text = "肖像"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(341, 172)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 137
        Me.Label3.Text = "状态"
        '
        'numState
        '
        Me.numState.Hexadecimal = True
        Me.numState.Location = New System.Drawing.Point(378, 168)
        Me.numState.Name = "numState"
        Me.numState.Size = New System.Drawing.Size(80, 20)
        Me.numState.TabIndex = 136
        Me.numState.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnNone
        '
        Me.btnNone.Location = New System.Drawing.Point(221, 235)
        Me.btnNone.Name = "btnNone"
        Me.btnNone.Size = New System.Drawing.Size(75, 23)
        Me.btnNone.TabIndex = 139
        Me.btnNone.Text = "无"
        Me.btnNone.UseVisualStyleBackColor = True
        Me.btnNone.Visible = False
        '
        'btnSelect
        '
        Me.btnSelect.Location = New System.Drawing.Point(302, 235)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(75, 23)
        Me.btnSelect.TabIndex = 138
        Me.btnSelect.Text = "选择"
        Me.btnSelect.UseVisualStyleBackColor = True
        Me.btnSelect.Visible = False
        '
        'numMap
        '
        Me.numMap.Location = New System.Drawing.Point(378, 116)
        Me.numMap.Name = "numMap"
        Me.numMap.Size = New System.Drawing.Size(80, 20)
        Me.numMap.TabIndex = 140
        Me.numMap.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtJob
        '
        Me.txtJob.Location = New System.Drawing.Point(255, 64)
        Me.txtJob.Name = "txtJob"
        Me.txtJob.ReadOnly = True
        Me.txtJob.Size = New System.Drawing.Size(80, 20)
        Me.txtJob.TabIndex = 141
        '
        'txtMemo
        '
        Me.txtMemo.Location = New System.Drawing.Point(378, 194)
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.ReadOnly = True
        Me.txtMemo.Size = New System.Drawing.Size(80, 20)
        Me.txtMemo.TabIndex = 143
        '
        'lblMemo
        '
        Me.lblMemo.AutoSize = True
        Me.lblMemo.Location = New System.Drawing.Point(341, 197)
        Me.lblMemo.Name = "lblMemo"
        Me.lblMemo.Size = New System.Drawing.Size(31, 13)
        Me.lblMemo.TabIndex = 142
        Me.lblMemo.Text = "工期"
        '
        'txtTown
        '
        Me.txtTown.Location = New System.Drawing.Point(378, 90)
        Me.txtTown.Name = "txtTown"
        Me.txtTown.ReadOnly = True
        Me.txtTown.Size = New System.Drawing.Size(80, 20)
        Me.txtTown.TabIndex = 145
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(341, 93)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 144
        Me.Label6.Text = "城镇"
        '
        'frmToff
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 270)
        Me.Controls.Add(Me.txtTown)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtMemo)
        Me.Controls.Add(Me.lblMemo)
        Me.Controls.Add(Me.txtJob)
        Me.Controls.Add(Me.numMap)
        Me.Controls.Add(Me.btnNone)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.numState)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.picPlace)
        Me.Controls.Add(Me.numPic)
        Me.Controls.Add(Me.picFace)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.numY)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.numX)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.numAmity)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.numLv)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtLast)
        Me.Controls.Add(Me.txtFirst)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lstToff)
        Me.Controls.Add(Me.Label34)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmToff"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "名人"
        CType(Me.numLv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAmity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPlace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtFirst As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lstToff As System.Windows.Forms.ListBox
    Friend WithEvents txtLast As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents numLv As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents numAmity As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents numY As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents numX As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents picFace As System.Windows.Forms.PictureBox
    Friend WithEvents numPic As System.Windows.Forms.NumericUpDown
    Friend WithEvents picPlace As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numState As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnNone As System.Windows.Forms.Button
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents numMap As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtJob As System.Windows.Forms.TextBox
    Friend WithEvents txtMemo As System.Windows.Forms.TextBox
    Friend WithEvents lblMemo As System.Windows.Forms.Label
    Friend WithEvents txtTown As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
