Imports System.IO.Compression
Imports System.Threading
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Threading.Thread


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " LVC Sorter "
    ''' <summary>
    ''' Orders ListView rows by the text of one column, for use as ListView.ListViewItemSorter. Rows
    ''' always come out ascending; descending needs a second comparer or swapped arguments.
    ''' </summary>
    Public Class ListViewItemComparer
        Implements IComparer
        ''' <summary>
        ''' Zero-based index into SubItems, where 0 is the item's own text. Every row being sorted
        ''' must have a subitem at this index, or Compare throws ArgumentOutOfRangeException.
        ''' </summary>
        Private col As Integer
        Public Sub New()
            col = 0
        End Sub
        Public Sub New(ByVal column As Integer)
            col = column
        End Sub
        ''' <summary>
        ''' Both arguments must be ListViewItem; any other type throws InvalidCastException.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            ' The comparison is culture-aware text, not numeric. "10" sorts before "9", and
            ' "apple" before "Banana".
            Return String.Compare(CType(x, ListViewItem).SubItems(col).Text, CType(y, ListViewItem).SubItems(col).Text)
        End Function
    End Class
#End Region
End Class
