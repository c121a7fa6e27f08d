' Sorts ListView items by the text of one sub-item column, chosen by index when the comparer is
' built.
Imports System.Collections
Imports System.Windows.Forms

''' <summary>
''' ListView列ソート用クラス
''' </summary>
''' <remarks></remarks>
Public Class ListViewItemComparer
    Implements IComparer

    Private _column As Integer

    Public Sub New(ByVal col As Integer)
        _column = col
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        ' Compares as text, so "10" sorts before "9".
        Return [String].Compare(DirectCast(x, ListViewItem).SubItems(_column).Text,
            DirectCast(y, ListViewItem).SubItems(_column).Text)
    End Function

End Class
