Imports System.Collections
Imports System.Windows.Forms

''' <summary>
''' Compares two ListViewItems by the text of a single column.
''' </summary>
Public Class ListViewItemComparer
    Implements IComparer
    '列番号
    Private _column As Integer
    '並び順
    Private _order As SortOrder
    '比較する方法
    Private _mode As ComparerMode
    '列ごとの比較方法を指定する
    Private _columnModes() As ComparerMode

    '列番号
    Public Property Column() As Integer
        Get
            Return _column
        End Get
        Set(ByVal Value As Integer)
            '同じ列が指定された時は、並び順を反対にする
            If _column = Value Then
                If _order = SortOrder.Ascending Then
                    _order = SortOrder.Descending
                ElseIf _order = SortOrder.Descending Then
                    _order = SortOrder.Ascending
                End If
            End If
            ' The new value is stored only after the check above, because the toggle must compare
            ' against the previous column.
            _column = Value
        End Set
    End Property

    '並び順
    Public Property Order() As SortOrder
        Get
            Return _order
        End Get
        Set(ByVal Value As SortOrder)
            _order = Value
        End Set
    End Property

    '比較する方法
    Public Property Mode() As ComparerMode
        Get
            Return _mode
        End Get
        Set(ByVal Value As ComparerMode)
            _mode = Value
        End Set
    End Property

    '列ごとの比較方法を指定する
    Public WriteOnly Property ColumnModes() As ComparerMode()
        Set(ByVal Value As ComparerMode())
            ' Indexed by column number; when an entry exists for the sorted column, Compare uses
            ' it instead of Mode.
            _columnModes = Value
        End Set
    End Property

    '比較する方法の列挙体
    Public Enum ComparerMode
        [String]
        [Integer]
        DateTime
        [Double]
    End Enum

    Public Sub New(ByVal col As Integer, ByVal ord As SortOrder, _
        ByVal cmod As ComparerMode)
        '列番号を設定
        _column = col
        '並び順を設定
        _order = ord
        '比較する方法を設定
        _mode = cmod
    End Sub

    Public Sub New()
        '初期設定として、0列目を、文字列として昇順に並び替える
        _column = 0
        _order = SortOrder.Ascending
        _mode = ComparerMode.String
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim result As Integer = 0
        'ItemをListViewItemに変換
        Dim itemx As ListViewItem = CType(x, ListViewItem)
        Dim itemy As ListViewItem = CType(y, ListViewItem)

        '指定された比較方法を決定する
        Dim columnMode As ComparerMode = _mode
        ' The per-column setting applies only if the array is long enough: with three entries and
        ' column 5, Compare falls back to _mode.
        If _columnModes IsNot Nothing AndAlso _columnModes.Length > _column Then
            columnMode = _columnModes(_column)
        End If
        Select Case columnMode
            ' String.Compare uses the current culture, so "12" sorts before "7" here.
            Case ComparerMode.String
                '文字列として比較
                result = [String].Compare(itemx.SubItems(_column).Text, _
                    itemy.SubItems(_column).Text)
            Case ComparerMode.Integer
                '数値として比較
                Dim resx As Integer = Integer.Parse(itemx.SubItems(_column).Text)
                Dim resy As Integer = Integer.Parse(itemy.SubItems(_column).Text)
                ' Only the sign of the difference matters: "12" versus "7" gives 5, so 12 sorts
                ' after 7, unlike the string mode.
                result = resx - resy
            Case ComparerMode.DateTime
                '日付・時刻として比較
                Dim resx As DateTime = DateTime.Parse(itemx.SubItems(_column).Text)
                Dim resy As DateTime = DateTime.Parse(itemy.SubItems(_column).Text)
                result = DateTime.Compare(resx, resy)
            Case ComparerMode.Double
                'Doubleとして比較
                Dim resx As Double = [Double].Parse(itemx.SubItems(_column).Text)
                Dim resy As Double = [Double].Parse(itemy.SubItems(_column).Text)
                result = resx.CompareTo(resy)
        End Select

        '並び順によって、上下を逆にする
        If _order = SortOrder.Descending Then
            result = -result
        ElseIf _order = SortOrder.None Then
            result = 0
        End If

        Return result
    End Function

End Class
