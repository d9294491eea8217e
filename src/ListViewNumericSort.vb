' Compares two ListView rows by one column's text converted to Decimal, so numbers sort by value
' rather than character by character. The constructor fixes the column and direction.
Option Explicit On
Option Strict On

Imports System.Collections
Imports System.Windows.Forms

Public Class ListViewNumericSort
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
			' In ascending order "9" comes before "10" because 9 < 10; text that isn't a number
			' makes the conversion throw.
			SortResult = Decimal.Compare(CType(lvi1.Text, Decimal), CType(lvi2.Text, Decimal))
		Else
			SortResult = Decimal.Compare(CType(lvi1.SubItems(mSortColumn).Text, Decimal), CType(lvi2.SubItems(mSortColumn).Text, Decimal))
		End If

		If Me.mSortOrder = SortOrder.Descending Then
			SortResult = - SortResult

		End If
		Return SortResult
	End Function
End Class
