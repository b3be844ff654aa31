<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCastleFix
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
        Me.btnSave = New System.Windows.Forms.Button
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lstCastleFix = New System.Windows.Forms.ListBox
        Me.lvwLink = New System.Windows.Forms.ListView
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.numLimit = New System.Windows.Forms.NumericUpDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.numCitizen = New System.Windows.Forms.NumericUpDown
        Me.Label29 = New System.Windows.Forms.Label
        Me.numY = New System.Windows.Forms.NumericUpDown
        Me.Label30 = New System.Windows.Forms.Label
        Me.numX = New System.Windows.Forms.NumericUpDown
        Me.numMap = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.numProduct = New System.Windows.Forms.NumericUpDown
        Me.numRev = New System.Windows.Forms.NumericUpDown
        CType(Me.numLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCitizen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRev, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(543, 329)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 131
        Me.btnSave.Text = "保存"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(415, 12)
        Me.txtName.Name = "txtName"
        Me.txtName.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(203, 20)
        Me.txtName.TabIndex = 130
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(378, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 129
        Me.Label2.Text = "名称"
        '
        'lstCastleFix
        '
        Me.lstCastleFix.FormattingEnabled = True
        Me.lstCastleFix.Location = New System.Drawing.Point(12, 12)
        Me.lstCastleFix.Name = "lstCastleFix"
        Me.lstCastleFix.Size = New System.Drawing.Size(360, 342)
        Me.lstCastleFix.TabIndex = 126
        '
        'lvwLink
        '
        Me.lvwLink.FullRowSelect = True
        Me.lvwLink.HideSelection = False
        Me.lvwLink.Location = New System.Drawing.Point(378, 38)
        Me.lvwLink.MultiSelect = False
        Me.lvwLink.Name = "lvwLink"
        Me.lvwLink.Size = New System.Drawing.Size(240, 118)
        Me.lvwLink.TabIndex = 132
        Me.lvwLink.UseCompatibleStateImageBehavior = False
        Me.lvwLink.View = System.Windows.Forms.View.Details
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(378, 166)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 134
        Me.Label3.Text = "地图"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(501, 244)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(31, 13)
        Me.Label18.TabIndex = 139
        Me.Label18.Text = "上限"
        '
        'numLimit
        '
        Me.numLimit.Location = New System.Drawing.Point(538, 240)
        Me.numLimit.Name = "numLimit"
        Me.numLimit.Size = New System.Drawing.Size(80, 20)
        Me.numLimit.TabIndex = 138
        Me.numLimit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(501, 166)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(31, 13)
        Me.Label11.TabIndex = 137
        Me.Label11.Text = "居民"
        '
        'numCitizen
        '
        Me.numCitizen.Location = New System.Drawing.Point(538, 162)
        Me.numCitizen.Name = "numCitizen"
        Me.numCitizen.Size = New System.Drawing.Size(80, 20)
        Me.numCitizen.TabIndex = 136
        Me.numCitizen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(378, 218)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(14, 13)
        Me.Label29.TabIndex = 143
        Me.Label29.Text = "Y"
        '
        'numY
        '
        Me.numY.Location = New System.Drawing.Point(415, 214)
        Me.numY.Name = "numY"
        Me.numY.Size = New System.Drawing.Size(80, 20)
        Me.numY.TabIndex = 142
        Me.numY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(378, 192)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(14, 13)
        Me.Label30.TabIndex = 141
        Me.Label30.Text = "X"
        '
        'numX
        '
        Me.numX.Location = New System.Drawing.Point(415, 188)
        Me.numX.Name = "numX"
        Me.numX.Size = New System.Drawing.Size(80, 20)
        Me.numX.TabIndex = 140
        Me.numX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numMap
        '
        Me.numMap.Location = New System.Drawing.Point(415, 162)
        Me.numMap.Name = "numMap"
        Me.numMap.Size = New System.Drawing.Size(80, 20)
        Me.numMap.TabIndex = 144
        Me.numMap.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(501, 218)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 146
        Me.Label1.Text = "产能"
        '
        'numProduct
        '
        Me.numProduct.Location = New System.Drawing.Point(538, 214)
        Me.numProduct.Name = "numProduct"
        Me.numProduct.Size = New System.Drawing.Size(80, 20)
        Me.numProduct.TabIndex = 145
        Me.numProduct.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numRev
        '
        Me.numRev.Location = New System.Drawing.Point(538, 188)
        Me.numRev.Name = "numRev"
        Me.numRev.Size = New System.Drawing.Size(80, 20)
        Me.numRev.TabIndex = 147
        Me.numRev.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmCastleFix
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(630, 364)
        Me.Controls.Add(Me.numRev)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.numProduct)
        Me.Controls.Add(Me.numMap)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.numY)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.numX)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.numLimit)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.numCitizen)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lvwLink)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lstCastleFix)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCastleFix"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "城堡"
        CType(Me.numLimit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCitizen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRev, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lstCastleFix As System.Windows.Forms.ListBox
    Friend WithEvents lvwLink As System.Windows.Forms.ListView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents numLimit As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents numCitizen As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents numY As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents numX As System.Windows.Forms.NumericUpDown
    Friend WithEvents numMap As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents numProduct As System.Windows.Forms.NumericUpDown
    Friend WithEvents numRev As System.Windows.Forms.NumericUpDown
End Class
