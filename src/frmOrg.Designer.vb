<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrg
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
        Me.txtHead = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.numGovern = New System.Windows.Forms.NumericUpDown()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.numTrust = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.numDonate = New System.Windows.Forms.NumericUpDown()
        Me.lstOrg = New System.Windows.Forms.ListBox()
        Me.txtCapital = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.btnNone = New System.Windows.Forms.Button()
        Me.lvwForeign = New System.Windows.Forms.ListView()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.chkMarry = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPartner = New System.Windows.Forms.TextBox()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTarget = New System.Windows.Forms.TextBox()
        Me.txtAction = New System.Windows.Forms.TextBox()
        Me.txtPolicy = New System.Windows.Forms.TextBox()
        Me.txtRank = New System.Windows.Forms.TextBox()
        Me.txtAmity = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtAlly = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtOrg = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        CType(Me.numGovern, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTrust, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDonate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtHead
        '
        Me.txtHead.Location = New System.Drawing.Point(276, 12)
        Me.txtHead.Name = "txtHead"
        Me.txtHead.ReadOnly = True
        Me.txtHead.Size = New System.Drawing.Size(80, 20)
        Me.txtHead.TabIndex = 152
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(239, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 150
        Me.Label3.Text = "大名"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(239, 146)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(31, 13)
        Me.Label23.TabIndex = 144
        Me.Label23.Text = "支配"
        '
        'numGovern
        '
        Me.numGovern.Location = New System.Drawing.Point(276, 142)
        Me.numGovern.Name = "numGovern"
        Me.numGovern.Size = New System.Drawing.Size(80, 20)
        Me.numGovern.TabIndex = 143
        Me.numGovern.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(239, 172)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(31, 13)
        Me.Label19.TabIndex = 135
        Me.Label19.Text = "信用"
        '
        'numTrust
        '
        Me.numTrust.Location = New System.Drawing.Point(276, 168)
        Me.numTrust.Name = "numTrust"
        Me.numTrust.Size = New System.Drawing.Size(80, 20)
        Me.numTrust.TabIndex = 133
        Me.numTrust.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(239, 94)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 13)
        Me.Label10.TabIndex = 132
        Me.Label10.Text = "官职"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(239, 68)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(31, 13)
        Me.Label8.TabIndex = 128
        Me.Label8.Text = "朝廷"
        '
        'numDonate
        '
        Me.numDonate.Location = New System.Drawing.Point(276, 64)
        Me.numDonate.Name = "numDonate"
        Me.numDonate.Size = New System.Drawing.Size(80, 20)
        Me.numDonate.TabIndex = 127
        Me.numDonate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lstOrg
        '
        Me.lstOrg.FormattingEnabled = True
        Me.lstOrg.Location = New System.Drawing.Point(12, 12)
        Me.lstOrg.Name = "lstOrg"
        Me.lstOrg.Size = New System.Drawing.Size(221, 446)
        Me.lstOrg.TabIndex = 120
        '
        'txtCapital
        '
        Me.txtCapital.Location = New System.Drawing.Point(276, 38)
        Me.txtCapital.Name = "txtCapital"
        Me.txtCapital.ReadOnly = True
        Me.txtCapital.Size = New System.Drawing.Size(80, 20)
        Me.txtCapital.TabIndex = 154
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(239, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 153
        Me.Label2.Text = "居城"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(703, 429)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 159
        Me.btnSave.Text = "保存"
        Me.btnSave.UseVisualStyleBackColor = True
        Me.btnSave.Visible = False
        '
        'btnSelect
        '
        Me.btnSelect.Location = New System.Drawing.Point(622, 429)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(75, 23)
        Me.btnSelect.TabIndex = 160
        Me.btnSelect.Text = "选择"
        Me.btnSelect.UseVisualStyleBackColor = True
        Me.btnSelect.Visible = False
        '
        'btnNone
        '
        Me.btnNone.Location = New System.Drawing.Point(541, 429)
        Me.btnNone.Name = "btnNone"
        Me.btnNone.Size = New System.Drawing.Size(75, 23)
        Me.btnNone.TabIndex = 161
        Me.btnNone.Text = "无"
        Me.btnNone.UseVisualStyleBackColor = True
        Me.btnNone.Visible = False
        '
        'lvwForeign
        '
        Me.lvwForeign.FullRowSelect = True
        Me.lvwForeign.HideSelection = False
        Me.lvwForeign.Location = New System.Drawing.Point(362, 12)
        Me.lvwForeign.MultiSelect = False
        Me.lvwForeign.Name = "lvwForeign"
        Me.lvwForeign.Size = New System.Drawing.Size(416, 384)
        Me.lvwForeign.TabIndex = 162
        Me.lvwForeign.UseCompatibleStateImageBehavior = False
        Me.lvwForeign.View = System.Windows.Forms.View.Details
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(276, 116)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.ReadOnly = True
        Me.txtTitle.Size = New System.Drawing.Size(80, 20)
        Me.txtTitle.TabIndex = 164
        '
        'chkMarry
        '
        Me.chkMarry.AutoSize = True
        Me.chkMarry.Location = New System.Drawing.Point(605, 404)
        Me.chkMarry.Name = "chkMarry"
        Me.chkMarry.Size = New System.Drawing.Size(50, 17)
        Me.chkMarry.TabIndex = 166
        Me.chkMarry.Text = "迎娶"
        Me.chkMarry.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(661, 406)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 13)
        Me.Label4.TabIndex = 167
        Me.Label4.Text = "友好"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(239, 198)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 169
        Me.Label1.Text = "动向"
        '
        'txtPartner
        '
        Me.txtPartner.Location = New System.Drawing.Point(276, 220)
        Me.txtPartner.Name = "txtPartner"
        Me.txtPartner.ReadOnly = True
        Me.txtPartner.Size = New System.Drawing.Size(80, 20)
        Me.txtPartner.TabIndex = 171
        '
        'txtSubject
        '
        Me.txtSubject.Location = New System.Drawing.Point(276, 246)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.ReadOnly = True
        Me.txtSubject.Size = New System.Drawing.Size(80, 20)
        Me.txtSubject.TabIndex = 172
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(239, 249)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 173
        Me.Label5.Text = "目标"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(239, 276)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 174
        Me.Label6.Text = "方针"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(239, 301)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 177
        Me.Label7.Text = "对象"
        '
        'txtTarget
        '
        Me.txtTarget.Location = New System.Drawing.Point(276, 298)
        Me.txtTarget.Name = "txtTarget"
        Me.txtTarget.ReadOnly = True
        Me.txtTarget.Size = New System.Drawing.Size(80, 20)
        Me.txtTarget.TabIndex = 176
        '
        'txtAction
        '
        Me.txtAction.Location = New System.Drawing.Point(276, 194)
        Me.txtAction.Name = "txtAction"
        Me.txtAction.ReadOnly = True
        Me.txtAction.Size = New System.Drawing.Size(80, 20)
        Me.txtAction.TabIndex = 178
        '
        'txtPolicy
        '
        Me.txtPolicy.Location = New System.Drawing.Point(276, 272)
        Me.txtPolicy.Name = "txtPolicy"
        Me.txtPolicy.ReadOnly = True
        Me.txtPolicy.Size = New System.Drawing.Size(80, 20)
        Me.txtPolicy.TabIndex = 181
        '
        'txtRank
        '
        Me.txtRank.Location = New System.Drawing.Point(276, 91)
        Me.txtRank.Name = "txtRank"
        Me.txtRank.ReadOnly = True
        Me.txtRank.Size = New System.Drawing.Size(80, 20)
        Me.txtRank.TabIndex = 182
        '
        'txtAmity
        '
        Me.txtAmity.Location = New System.Drawing.Point(698, 402)
        Me.txtAmity.Name = "txtAmity"
        Me.txtAmity.ReadOnly = True
        Me.txtAmity.Size = New System.Drawing.Size(80, 20)
        Me.txtAmity.TabIndex = 184
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(239, 224)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 13)
        Me.Label9.TabIndex = 185
        Me.Label9.Text = "对象"
        '
        'txtAlly
        '
        Me.txtAlly.Location = New System.Drawing.Point(519, 402)
        Me.txtAlly.Name = "txtAlly"
        Me.txtAlly.ReadOnly = True
        Me.txtAlly.Size = New System.Drawing.Size(80, 20)
        Me.txtAlly.TabIndex = 187
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(482, 406)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(31, 13)
        Me.Label11.TabIndex = 186
        Me.Label11.Text = "同盟"
        '
        'txtOrg
        '
        Me.txtOrg.Location = New System.Drawing.Point(396, 402)
        Me.txtOrg.Name = "txtOrg"
        Me.txtOrg.ReadOnly = True
        Me.txtOrg.Size = New System.Drawing.Size(80, 20)
        Me.txtOrg.TabIndex = 189
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(359, 406)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, 13)
        Me.Label12.TabIndex = 188
        Me.Label12.Text = "势力"
        '
        'frmOrg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(790, 464)
        Me.Controls.Add(Me.txtOrg)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtAlly)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtAmity)
        Me.Controls.Add(Me.txtRank)
        Me.Controls.Add(Me.txtPolicy)
        Me.Controls.Add(Me.txtAction)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtTarget)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtSubject)
        Me.Controls.Add(Me.txtPartner)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.chkMarry)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.lvwForeign)
        Me.Controls.Add(Me.btnNone)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtCapital)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtHead)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.numGovern)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.numTrust)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.numDonate)
        Me.Controls.Add(Me.lstOrg)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOrg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "势力"
        CType(Me.numGovern, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTrust, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDonate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtHead As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents numGovern As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents numTrust As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents numDonate As System.Windows.Forms.NumericUpDown
    Friend WithEvents lstOrg As System.Windows.Forms.ListBox
    Friend WithEvents txtCapital As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents btnNone As System.Windows.Forms.Button
    Friend WithEvents lvwForeign As System.Windows.Forms.ListView
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents chkMarry As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPartner As System.Windows.Forms.TextBox
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTarget As System.Windows.Forms.TextBox
    Friend WithEvents txtAction As System.Windows.Forms.TextBox
    Friend WithEvents txtPolicy As System.Windows.Forms.TextBox
    Friend WithEvents txtRank As System.Windows.Forms.TextBox
    Friend WithEvents txtAmity As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtAlly As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtOrg As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
End Class
