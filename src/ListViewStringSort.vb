' Compares two ListView rows by the plain text of one column, with the column and direction fixed
' in the constructor.
Option Explicit On
Option Strict On

Imports System.Collections
Imports System.Windows.Forms

Public Class ListViewStringSort
	Implements IComparer
	Private mSortColumn As Integer
	Private mSortOrder As SortOrder
	Public Sub New(sortColumn As Integer, sortOrder As SortOrder)
		Me.mSortColumn = sortColumn
		Me.mSortOrder = sortOrder
	End Sub

	Public Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
		Dim SortResult As Integer
		Dim lvi1 As ListViewItem = CType(x, ListViewItem)
		Dim lvi2 As ListViewItem = CType(y, ListViewItem)
		If Me.mSortColumn = 0 Then
			' String.CompareTo uses the current culture, so "10" sorts before "9"; descending
			' order just negates the result.
			SortResult = lvi1.Text.CompareTo(lvi2.Text)
		Else
			SortResult = lvi1.SubItems(mSortColumn).Text.CompareTo(lvi2.SubItems(mSortColumn).Text)
		End If

		If Me.mSortOrder = SortOrder.Descending Then
			SortResult = - SortResult

		End If
		Return SortResult
	End Function
End Class
