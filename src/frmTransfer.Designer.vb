<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransfer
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtText = New System.Windows.Forms.TextBox
        Me.txtCode = New System.Windows.Forms.TextBox
        Me.btnEncode = New System.Windows.Forms.Button
        Me.btnDecode = New System.Windows.Forms.Button
        Me.picChar = New System.Windows.Forms.PictureBox
        Me.numChar = New System.Windows.Forms.NumericUpDown
        CType(Me.picChar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numChar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "文本"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 142)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "编码"
        '
        'txtText
        '
        Me.txtText.Location = New System.Drawing.Point(12, 41)
        Me.txtText.Multiline = True
        Me.txtText.Name = "txtText"
        Me.txtText.Size = New System.Drawing.Size(446, 90)
        Me.txtText.TabIndex = 2
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(12, 166)
        Me.txtCode.Multiline = True
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(446, 90)
        Me.txtCode.TabIndex = 3
        '
        'btnEncode
        '
        Me.btnEncode.Location = New System.Drawing.Point(383, 12)
        Me.btnEncode.Name = "btnEncode"
        Me.btnEncode.Size = New System.Drawing.Size(75, 23)
        Me.btnEncode.TabIndex = 4
        Me.btnEncode.Text = "编码"
        Me.btnEncode.UseVisualStyleBackColor = True
        '
        'btnDecode
        '
        Me.btnDecode.Location = New System.Drawing.Point(383, 137)
        Me.btnDecode.Name = "btnDecode"
        Me.btnDecode.Size = New System.Drawing.Size(75, 23)
        Me.btnDecode.TabIndex = 5
        Me.btnDecode.Text = "解码"
        Me.btnDecode.UseVisualStyleBackColor = True
        '
        'picChar
        '
        Me.picChar.Location = New System.Drawing.Point(135, 140)
        Me.picChar.Name = "picChar"
        Me.picChar.Size = New System.Drawing.Size(16, 16)
        Me.picChar.TabIndex = 6
        Me.picChar.TabStop = False
        '
        'numChar
        '
        Me.numChar.Hexadecimal = True
        Me.numChar.Location = New System.Drawing.Point(49, 138)
        Me.numChar.Name = "numChar"
        Me.numChar.Size = New System.Drawing.Size(80, 20)
        Me.numChar.TabIndex = 7
        '
        'frmTransfer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 270)
        Me.Controls.Add(Me.numChar)
        Me.Controls.Add(Me.picChar)
        Me.Controls.Add(Me.btnDecode)
        Me.Controls.Add(Me.btnEncode)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.txtText)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTransfer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "编码转换"
        CType(Me.picChar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numChar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtText As System.Windows.Forms.TextBox
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents btnEncode As System.Windows.Forms.Button
    Friend WithEvents btnDecode As System.Windows.Forms.Button
    Friend WithEvents picChar As System.Windows.Forms.PictureBox
    Friend WithEvents numChar As System.Windows.Forms.NumericUpDown
End Class
