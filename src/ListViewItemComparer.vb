' Orders ListView items for column sorting by comparing one subitem's text, picked by the column
' index, under the order in bOrder. Compare separates items by image index first, then tries the
' texts as dates, then as numbers, then handles the Age and Lifetime columns through install dates
' looked up in the DB tables, and finally compares text.
Imports System.Data
Imports System.Collections
Imports System.Windows.Forms

Class ListViewItemComparer
    Implements IComparer

    Private num1 As Double
    Private num2 As Double
    Private intID1 As Integer
    Private intID2 As Integer
    Private str1 As String
    Private str2 As String
    Private strAge1 As String
    Private strAge2 As String
    Private Row As DataRow
    Private Ret As Integer
    Private col As Integer
    Public bOrder As SortOrder

    Public Sub New()
        col = 0
    End Sub

    Public Sub New(ByVal column As Integer, ByVal Order As SortOrder)
        col = column
        bOrder = Order
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Try
            ' A higher image index always comes first, whatever bOrder says: image 2 against image
            ' 0 returns -1.
            If CType(x, ListViewItem).ImageIndex <> CType(y, ListViewItem).ImageIndex Then
                If CType(x, ListViewItem).ImageIndex > CType(y, ListViewItem).ImageIndex Then Return -1
                If CType(x, ListViewItem).ImageIndex < CType(y, ListViewItem).ImageIndex Then Return 1
            End If

            ' Dates are tried before numbers, and only when both texts parse; if either fails, the
            ' pair falls through to the next test.
            If IsDate(DirectCast(x, ListViewItem).SubItems(col).Text) And IsDate(DirectCast(y, ListViewItem).SubItems(col).Text) Then
                Dim Date1 As Date = CType(CType(x, ListViewItem).SubItems(col).Text, Date)
                Dim Date2 As Date = CType(CType(y, ListViewItem).SubItems(col).Text, Date)

                If Date.Compare(Date1, Date2) < 0 Then
                    Ret = -1
                ElseIf Date.Compare(Date1, Date2) = 0 Then
                    Ret = 0
                Else
                    Ret = 1
                End If

                ' Negating the result reverses the order, so 1 becomes -1 for a descending sort.
                If bOrder = SortOrder.Descending Then Ret = -Ret
                Return Ret
            End If

            If IsNumeric(DirectCast(x, ListViewItem).SubItems(col).Text) And IsNumeric(DirectCast(y, ListViewItem).SubItems(col).Text) Then
                num1 = CType(CType(x, ListViewItem).SubItems(col).Text, Double)
                num2 = CType(CType(y, ListViewItem).SubItems(col).Text, Double)
                If num1 < num2 Then
                    Ret = -1
                ElseIf num1 = num2 Then
                    Ret = 0
                Else
                    Ret = 1
                End If

                If bOrder = SortOrder.Descending Then Ret = -Ret
                Return Ret
            End If

            'Compare Age column
            If DirectCast(x, ListViewItem).ListView.Columns(col).Text = "Age" Then
                ' Each item's Tag is the key into the Parts table, and age is the day count from
                ' DateInstalled to today; 10 days against 3 days gives Ret 1, so the older part
                ' sorts later when ascending.
                num1 = DateDiff(DateInterval.Day, CDate(DB.Tables("Parts").Rows.Find(DirectCast(x, ListViewItem).Tag)("DateInstalled")), Date.Today)
                num2 = DateDiff(DateInterval.Day, CDate(DB.Tables("Parts").Rows.Find(DirectCast(y, ListViewItem).Tag)("DateInstalled")), Date.Today)
                If num1 < num2 Then
                    Ret = -1
                ElseIf num1 = num2 Then
                    Ret = 0
                Else
                    Ret = 1
                End If

                If bOrder = SortOrder.Descending Then Ret = -Ret
                Return Ret
            End If

            'Compare Lifetime column
            If DirectCast(x, ListViewItem).ListView.Columns(col).Text = "Lifetime" Then
                ' Same day-count comparison as Age, but rows are looked up in BrokenParts.
                num1 = DateDiff(DateInterval.Day, CDate(DB.Tables("BrokenParts").Rows.Find(DirectCast(x, ListViewItem).Tag)("DateInstalled")), Date.Today)
                num2 = DateDiff(DateInterval.Day, CDate(DB.Tables("BrokenParts").Rows.Find(DirectCast(y, ListViewItem).Tag)("DateInstalled")), Date.Today)
                If num1 < num2 Then
                    Ret = -1
                ElseIf num1 = num2 Then
                    Ret = 0
                Else
                    Ret = 1
                End If

                If bOrder = SortOrder.Descending Then Ret = -Ret
                Return Ret
            End If

            ' Any order other than Ascending, including the None left by the parameterless
            ' constructor, swaps the arguments and reverses the text comparison.
            If bOrder = SortOrder.Ascending Then
                Return String.Compare(DirectCast(x, ListViewItem).SubItems(col).Text, DirectCast(y, ListViewItem).SubItems(col).Text)
            Else
                Return String.Compare(DirectCast(y, ListViewItem).SubItems(col).Text, DirectCast(x, ListViewItem).SubItems(col).Text)
            End If
        Catch ex As Exception
            ' A failed lookup, cast or index makes the items compare as equal instead of aborting
            ' the sort.
            Return 0
        End Try
    End Function

End Class
