Imports System.Globalization

''' <summary>
''' Compares two ListView rows by one column, as numbers, dates or text, whichever
''' DetectColumnType found the whole column to hold.
''' </summary>
Public Class ListViewItemSorterClass
    Implements IComparer

    Private Enum ColumnType
        Text
        Number
        DateTime
    End Enum

    ''' <summary>
    ''' Index of the compared cell; a row with fewer cells compares as "".
    ''' </summary>
    Public Column As Integer
    Public SortOrder As SortOrder = SortOrder.Ascending
    ''' <summary>
    ''' CompareMethod.Text makes the text comparison ignore case.
    ''' </summary>
    Public CompareMethod As CompareMethod = CompareMethod.Binary
    Private m_Culture As CultureInfo = CultureInfo.InvariantCulture
    Private m_ColumnType As ColumnType = ColumnType.Text

    ''' <summary>
    ''' "iv" is the invariant culture's short name, which not every runtime accepts.
    ''' </summary>
    Public WriteOnly Property CultureInfoName() As String
        Set(ByVal Value As String)
            m_Culture = If(Value = "iv", CultureInfo.InvariantCulture, New CultureInfo(Value))
        End Set
    End Property

    ''' <summary>
    ''' Must run before sorting and again after the items change, because Compare uses Parse, which
    ''' throws on a cell this scan did not check.
    ''' </summary>
    Public Sub DetectColumnType(ByVal lvw As ListView, ByVal intColumn As Integer)
        Dim boolNumber As Boolean = True
        Dim boolDate As Boolean = True
        Dim d As Double, dt As Date
        For Each item As ListViewItem In lvw.Items
            Dim strText As String = CellText(item, intColumn)
            If Not Double.TryParse(strText, NumberStyles.Any, m_Culture, d) Then boolNumber = False
            If Not Date.TryParse(strText, m_Culture, DateTimeStyles.None, dt) Then boolDate = False
        Next
        ' Number wins when every cell parses as both; one failing or empty cell drops to the next
        ' type, and an empty list gives Number.
        m_ColumnType = If(boolNumber, ColumnType.Number, If(boolDate, ColumnType.DateTime, ColumnType.Text))
    End Sub

    Public Sub InvertSortOrder()
        SortOrder = If(SortOrder = SortOrder.Descending, SortOrder.Ascending, SortOrder.Descending)
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim a As String = CellText(CType(x, ListViewItem), Column)
        Dim b As String = CellText(CType(y, ListViewItem), Column)
        Dim intResult As Integer
        Select Case m_ColumnType
            Case ColumnType.Number
                ' For example, "9" and "10" compare as 9 < 10, where text order would put "10"
                ' first.
                intResult = Double.Parse(a, NumberStyles.Any, m_Culture).CompareTo(Double.Parse(b, NumberStyles.Any, m_Culture))
            Case ColumnType.DateTime
                intResult = Date.Parse(a, m_Culture).CompareTo(Date.Parse(b, m_Culture))
            Case Else
                intResult = String.Compare(a, b, CompareMethod = CompareMethod.Text, m_Culture)
        End Select
        ' Descending negates the result, and equal rows stay 0.
        Return If(SortOrder = SortOrder.Descending, -intResult, intResult)
    End Function

    Private Shared Function CellText(ByVal item As ListViewItem, ByVal intColumn As Integer) As String
        If intColumn < item.SubItems.Count Then Return item.SubItems(intColumn).Text
        Return ""
    End Function

End Class
