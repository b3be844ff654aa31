' Compares ListView items for sorting by one column, either as text or as numbers held in Tag.
' Clicking the same column header again flips the sort direction.
Option Explicit On

Public Class cLviSorter
  Implements IComparer
  Public Column As Integer
  Public IsText As Boolean = True
  Public Sorting As SortOrder = SortOrder.Ascending

  Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer _
                   Implements System.Collections.IComparer.Compare
    Dim Lvi1 As ListViewItem = CType(x, ListViewItem)
    Dim Lvi2 As ListViewItem = CType(y, ListViewItem)
    Dim Result As Integer

    ' A negative Column compares each item's own Tag and ignores Sorting, so that order is always
    ' ascending.
    If Column < 0 Then
      If IsText Then
        Result = String.Compare(CType(Lvi1.Tag, String), CType(Lvi2.Tag, String))
      Else
        ' The numeric compare subtracts late-bound Tag values and converts the difference to
        ' Integer.
        Result = CInt(Lvi1.Tag - Lvi2.Tag)
      End If
    Else
      If IsText Then
        Result = String.Compare(Lvi1.SubItems(Column).Text, Lvi2.SubItems(Column).Text)
      Else
        Result = CInt(Lvi1.SubItems(Column).Tag - _
                 Lvi2.SubItems(Column).Tag)
      End If
      If Sorting = SortOrder.Descending Then Result = -Result
    End If

    Compare = Result
  End Function

  ''' <summary>
  ''' Clicking a new column switches to it and keeps the current direction; clicking the same column
  ''' toggles the direction.
  ''' </summary>
  Public Sub ColumnClick(ByVal e As System.Windows.Forms.ColumnClickEventArgs)
    If Column = e.Column Then
      If Sorting = SortOrder.Ascending Then
        Sorting = SortOrder.Descending
      Else
        Sorting = SortOrder.Ascending
      End If
    Else
      Column = e.Column
    End If
  End Sub
End Class
