<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGate
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnSave = New System.Windows.Forms.Button
        Me.Label35 = New System.Windows.Forms.Label
        Me.numWideY = New System.Windows.Forms.NumericUpDown
        Me.Label36 = New System.Windows.Forms.Label
        Me.numWideX = New System.Windows.Forms.NumericUpDown
        Me.Label34 = New System.Windows.Forms.Label
        Me.lstTown = New System.Windows.Forms.ListBox
        Me.txtTown = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.numWideMap = New System.Windows.Forms.NumericUpDown
        Me.numTownMap = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.numTownY = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.numTownX = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        CType(Me.numWideY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numWideX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numWideMap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTownMap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTownY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTownX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(383, 235)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 147
        Me.btnSave.Text = "保存"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(218, 94)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(14, 13)
        Me.Label35.TabIndex = 144
        Me.Label35.Text = "Y"
        '
        'numWideY
        '
        Me.numWideY.Location = New System.Drawing.Point(255, 90)
        Me.numWideY.Name = "numWideY"
        Me.numWideY.Size = New System.Drawing.Size(80, 20)
        Me.numWideY.TabIndex = 143
        Me.numWideY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(218, 68)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(14, 13)
        Me.Label36.TabIndex = 142
        Me.Label36.Text = "X"
        '
        'numWideX
        '
        Me.numWideX.Location = New System.Drawing.Point(255, 64)
        Me.numWideX.Name = "numWideX"
        Me.numWideX.Size = New System.Drawing.Size(80, 20)
        Me.numWideX.TabIndex = 141
        Me.numWideX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(218, 16)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(31, 13)
        Me.Label34.TabIndex = 145
        Me.Label34.Text = "全国"
        '
        'lstTown
        '
        Me.lstTown.FormattingEnabled = True
        Me.lstTown.Location = New System.Drawing.Point(12, 12)
        Me.lstTown.Name = "lstTown"
        Me.lstTown.Size = New System.Drawing.Size(200, 251)
        Me.lstTown.TabIndex = 140
        '
        'txtTown
        '
        Me.txtTown.Location = New System.Drawing.Point(378, 12)
        Me.txtTown.Name = "txtTown"
        Me.txtTown.ReadOnly = True
        Me.txtTown.Size = New System.Drawing.Size(80, 20)
        Me.txtTown.TabIndex = 149
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(341, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 148
        Me.Label2.Text = "城镇"
        '
        'numWideMap
        '
        Me.numWideMap.Location = New System.Drawing.Point(255, 38)
        Me.numWideMap.Name = "numWideMap"
        Me.numWideMap.Size = New System.Drawing.Size(80, 20)
        Me.numWideMap.TabIndex = 150
        Me.numWideMap.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numTownMap
        '
        Me.numTownMap.Location = New System.Drawing.Point(378, 38)
        Me.numTownMap.Name = "numTownMap"
        Me.numTownMap.Size = New System.Drawing.Size(80, 20)
        Me.numTownMap.TabIndex = 156
        Me.numTownMap.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(341, 94)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(14, 13)
        Me.Label1.TabIndex = 154
        Me.Label1.Text = "Y"
        '
        'numTownY
        '
        Me.numTownY.Location = New System.Drawing.Point(378, 90)
        Me.numTownY.Name = "numTownY"
        Me.numTownY.Size = New System.Drawing.Size(80, 20)
        Me.numTownY.TabIndex = 153
        Me.numTownY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(341, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(14, 13)
        Me.Label3.TabIndex = 152
        Me.Label3.Text = "X"
        '
        'numTownX
        '
        Me.numTownX.Location = New System.Drawing.Point(378, 64)
        Me.numTownX.Name = "numTownX"
        Me.numTownX.Size = New System.Drawing.Size(80, 20)
        Me.numTownX.TabIndex = 151
        Me.numTownX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(341, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 13)
        Me.Label4.TabIndex = 155
        Me.Label4.Text = "地图"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(218, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 157
        Me.Label5.Text = "地图"
        '
        'frmGate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 270)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.numTownMap)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.numTownY)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.numTownX)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.numWideMap)
        Me.Controls.Add(Me.txtTown)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.numWideY)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.numWideX)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.lstTown)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "城镇入口"
        CType(Me.numWideY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numWideX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numWideMap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTownMap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTownY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTownX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents numWideY As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents numWideX As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents lstTown As System.Windows.Forms.ListBox
    Friend WithEvents txtTown As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents numWideMap As System.Windows.Forms.NumericUpDown
    Friend WithEvents numTownMap As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents numTownY As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numTownX As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
