Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Writes a fresh stand-in game folder where the editor looks (Application.StartupPath) and
''' loads it the way the program does; helpers drive forms and their modal pickers.
''' </summary>
Module Game
    Public ReadOnly Dir As String = Application.StartupPath

    Public Sub Fresh()
        ' The test host may start elsewhere than the test output, which holds the code table.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "koeicht.txt"), Path.Combine(Dir, "koeicht.txt"), True)
        GameFolder.GameFolder.Write(Dir)
        mTaiKou.iUser = 1
        mTaiKou.LoadSys()
    End Sub

    Public Function Bytes(ByVal v_File As String) As Byte()
        Return File.ReadAllBytes(Path.Combine(Dir, v_File))
    End Function

    ''' <summary>
    ''' Raises Click on any control, as a mouse click on it would.
    ''' </summary>
    Public Sub Click(ByVal v_Control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(v_Control, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Answers the next modal dialog of type T: v_Answer runs on it once it is open.
    ''' </summary>
    Public Sub OnDialog(Of T As Form)(ByVal v_Answer As Action(Of T))
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms
                                     If TypeOf f Is T AndAlso f.Visible Then
                                         tmr.Stop()
                                         v_Answer(CType(f, T))
                                         Exit For
                                     End If
                                 Next
                             End Sub
        tmr.Start()
    End Sub

    ''' <summary>
    ''' Picks index v_Index in the next frmCombo picker.
    ''' </summary>
    Public Sub Pick(ByVal v_Index As Integer)
        OnDialog(Of frmCombo)(Sub(f)
                                  f.numCode.Value = v_Index
                                  f.btnSelect.PerformClick()
                              End Sub)
    End Sub
End Module
