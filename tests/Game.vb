Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Writes a fresh stand-in game folder where the editor looks (Application.StartupPath) and
''' loads it the way the program does; helpers drive forms and answer their modal pickers.
''' </summary>
Module Game
    Public ReadOnly Dir As String = Application.StartupPath
    Private Failure As Exception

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

    Public Function UShortAt(ByVal v_Bytes() As Byte, ByVal v_Pos As Long) As Integer
        Return BitConverter.ToUInt16(v_Bytes, CInt(v_Pos))
    End Function

    ''' <summary>
    ''' Opens the main window as the program starts it.
    ''' </summary>
    Public Function Main() As frmMain
        Dim f As New frmMain
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' Raises Click on any control, as a mouse click on it would.
    ''' </summary>
    Public Sub Click(ByVal v_Control As Control)
        Raise(v_Control, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Raises an event of a control through its protected On... method.
    ''' </summary>
    Public Sub Raise(ByVal v_Control As Control, ByVal v_Method As String, ByVal e As EventArgs)
        v_Control.GetType().GetMethod(v_Method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {e.GetType()}, Nothing).Invoke(v_Control, New Object() {e})
    End Sub

    ''' <summary>
    ''' Answers the next modal dialog of type T (with caption v_Title when given): v_Answer runs on
    ''' it once it is open, then the dialog is closed. A failure inside is kept for Done.
    ''' </summary>
    Public Sub OnDialog(Of T As Form)(ByVal v_Answer As Action(Of T), Optional ByVal v_Title As String = Nothing)
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms
                                     If TypeOf f Is T AndAlso f.Visible AndAlso f.Modal AndAlso (v_Title Is Nothing OrElse f.Text = v_Title) Then
                                         tmr.Stop()
                                         Try
                                             v_Answer(CType(f, T))
                                         Catch ex As Exception
                                             If Failure Is Nothing Then Failure = ex
                                         End Try
                                         If f.Visible Then f.Close()
                                         Exit For
                                     End If
                                 Next
                             End Sub
        tmr.Start()
    End Sub

    ''' <summary>
    ''' Answers the next message box with caption v_Title.
    ''' </summary>
    Public Sub OnMsgBox(ByVal v_Title As String, ByVal v_Result As DialogResult)
        OnDialog(Of Form)(Sub(f) f.DialogResult = v_Result, v_Title)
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

    ''' <summary>
    ''' Selects only the row whose first cell's Tag holds the record index v_Index.
    ''' </summary>
    Public Sub Choose(ByVal v_List As ListView, ByVal v_Index As Integer)
        For Each row As ListViewItem In v_List.Items
            row.Selected = (CInt(row.SubItems(0).Tag) = v_Index)
        Next
    End Sub

    ''' <summary>
    ''' Rethrows the first failure met inside a dialog.
    ''' </summary>
    Public Sub Done()
        Dim ex As Exception = Failure
        Failure = Nothing
        If ex IsNot Nothing Then Throw New Exception("inside a dialog", ex)
    End Sub
End Module
