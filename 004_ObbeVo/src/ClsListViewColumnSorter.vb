' Orders ListView rows by the text of one subitem column, either case-insensitively or as numbers
' with dollar signs stripped. It implements IComparer so a ListView can use it as its item sorter.
' The caller sets SortColumn, Order and IsNumericCompare before sorting, and Compare reads them on
' every call. With Order left at None, every pair counts as equal.
Imports System.Collections
Imports System.Windows.Forms

Public Class ClsListViewColumnSorter
    Implements IComparer

    Private ColumnToSort As Integer
    Private OrderOfSort As SortOrder
    Private ObjectCompare As CaseInsensitiveComparer

    ''' <summary>
    ''' When True, both cells are parsed as Double after every "$" is removed, so "$10" sorts after
    ''' "$9" (10 &gt; 9 gives 1), whereas text comparison would put "$10" first.
    ''' </summary>
    Public IsNumericCompare As Boolean

    Public Sub New()
        ColumnToSort = 0
        OrderOfSort = SortOrder.None
        ObjectCompare = New CaseInsensitiveComparer()
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Dim compareResult As Integer
        Dim listviewX As ListViewItem
        Dim listviewY As ListViewItem

        listviewX = CType(x, ListViewItem)
        listviewY = CType(y, ListViewItem)

        ' Any exception here, such as a cell that Double.Parse cannot read or a column index past
        ' the item's subitems, is caught and leaves compareResult at 0, so that pair counts as
        ' equal.
        Try
            If Not IsNumericCompare Then
                compareResult = _
                    ObjectCompare.Compare(listviewX.SubItems(ColumnToSort).Text, _
                                          listviewY.SubItems(ColumnToSort).Text)
            Else
                If Double.Parse(listviewX.SubItems(ColumnToSort).Text.Replace("$", String.Empty)) > Double.Parse(listviewY.SubItems(ColumnToSort).Text.Replace("$", String.Empty)) Then
                    compareResult = 1
                ElseIf Double.Parse(listviewX.SubItems(ColumnToSort).Text.Replace("$", String.Empty)) < Double.Parse(listviewY.SubItems(ColumnToSort).Text.Replace("$", String.Empty)) Then
                    compareResult = -1
                Else
                    compareResult = 0
                End If
            End If

        Catch ex As System.Exception

        End Try

        If (OrderOfSort = Windows.Forms.SortOrder.Ascending) Then
            Return compareResult
        ElseIf (OrderOfSort = Windows.Forms.SortOrder.Descending) Then
            Return (-compareResult)
        Else
            Return 0
        End If
    End Function

    Public Property SortColumn() As Integer
        Set(ByVal Value As Integer)
            ColumnToSort = Value
        End Set
        Get
            Return ColumnToSort
        End Get
    End Property

    Public Property Order() As SortOrder
        Set(ByVal Value As SortOrder)
            OrderOfSort = Value
        End Set
        Get
            Return OrderOfSort
        End Get
    End Property

End Class
