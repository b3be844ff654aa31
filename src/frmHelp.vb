''' <summary>
''' Shows a fixed list of usage tips for the editor when the form loads, and opens a web page when
''' the link is clicked.
''' </summary>
Public Class frmHelp

    Private Sub frmHelp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clearing first means the list holds only the tips added below, even if items were set in
        ' the designer.
        lstMain.Items.Clear()
        lstMain.Items.Add("本程序及附件必须放在游戏同一目录才能正确运行。")
        lstMain.Items.Add("本程序运行时需要Microsoft net framework 2.0支持。")
        lstMain.Items.Add("大部分只读字段可以通过鼠标单击修改。")
        lstMain.Items.Add("武将肖像可以通过鼠标单击修改。")
        lstMain.Items.Add("部分列表可以通过鼠标双击修改。")
        lstMain.Items.Add("数据以B结尾的是二进制数据，方便状态位观察。")
        lstMain.Items.Add("提拔武将须修改武将势力，城堡，职位，最后设置回国任务。")
        lstMain.Items.Add("任命城主须修改城堡的城主，武将的城堡，职位，最后设置回国任务。")
        lstMain.Items.Add("独立，先任命城主，再在游戏里造反。")
        lstMain.Items.Add("召回迷途武将，设置其任务为结束，或设置任务为回国或回城待机。")
    End Sub

    Private Sub lnkUpdate_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkUpdate.LinkClicked
        ' Passing a URL to Process.Start opens it with the system's default handler, normally a
        ' web browser.
        System.Diagnostics.Process.Start("http://editor-updates.example")
    End Sub
End Class
