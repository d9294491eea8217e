' Compares two ListView rows by the DateTime value of one column's text, for use as a list's
' IComparer, with the column and direction set once in the constructor.
Option Explicit On
Option Strict On

Imports System.Collections
Imports System.Windows.Forms
Public Class ListViewDateSort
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
		' Index 0 reads the item's Text, since the first column is the item itself; higher indexes
		' read SubItems.
		If Me.mSortColumn = 0 Then
			SortResult = DateTime.Compare(CType(lvi1.Text, DateTime), CType(lvi2.Text, DateTime))
		Else
			SortResult = DateTime.Compare(CType(lvi1.SubItems(mSortColumn).Text, DateTime), CType(lvi2.SubItems(mSortColumn).Text, DateTime))
		End If

		If Me.mSortOrder = SortOrder.Descending Then
			SortResult = - SortResult
		End If
		Return SortResult

	End Function
End Class
