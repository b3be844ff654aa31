<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTownFix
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
        Me.lvwTown = New System.Windows.Forms.ListView()
        Me.numPrice = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.numMap = New System.Windows.Forms.NumericUpDown()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.numProduct = New System.Windows.Forms.NumericUpDown()
        CType(Me.numPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lvwTown
        '
        Me.lvwTown.FullRowSelect = True
        Me.lvwTown.HideSelection = False
        Me.lvwTown.Location = New System.Drawing.Point(12, 12)
        Me.lvwTown.MultiSelect = False
        Me.lvwTown.Name = "lvwTown"
        Me.lvwTown.Size = New System.Drawing.Size(483, 346)
        Me.lvwTown.TabIndex = 0
        Me.lvwTown.UseCompatibleStateImageBehavior = False
        Me.lvwTown.View = System.Windows.Forms.View.Details
        '
        'numPrice
        '
        Me.numPrice.Location = New System.Drawing.Point(538, 64)
        Me.numPrice.Name = "numPrice"
        Me.numPrice.Size = New System.Drawing.Size(80, 20)
        Me.numPrice.TabIndex = 1
        Me.numPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(501, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "价格"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(501, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "地图"
        '
        'numMap
        '
        Me.numMap.Location = New System.Drawing.Point(538, 38)
        Me.numMap.Name = "numMap"
        Me.numMap.Size = New System.Drawing.Size(80, 20)
        Me.numMap.TabIndex = 3
        Me.numMap.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(538, 12)
        Me.txtName.Name = "txtName"
        Me.txtName.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(80, 20)
        Me.txtName.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(501, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "名称"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(543, 335)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 7
        Me.btnSave.Text = "保存"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(501, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "产能"
        '
        'numProduct
        '
        Me.numProduct.Location = New System.Drawing.Point(538, 90)
        Me.numProduct.Name = "numProduct"
        Me.numProduct.Size = New System.Drawing.Size(80, 20)
        Me.numProduct.TabIndex = 8
        Me.numProduct.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmTownFix
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(630, 370)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.numProduct)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.numMap)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.numPrice)
        Me.Controls.Add(Me.lvwTown)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTownFix"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "城镇"
        CType(Me.numPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numProduct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lvwTown As System.Windows.Forms.ListView
    Friend WithEvents numPrice As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents numMap As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents numProduct As System.Windows.Forms.NumericUpDown
End Class
