''' <summary>
''' Holds one draw of seven numbers: slots 0 to 4 are the front zone (1-35) and slots 5 to 6 the
''' back zone (1-12). GetFromTxt parses and range-checks text into a new instance. ContainFBall and
''' ContainBBall each search only their own zone. ToLvItem and ToText turn the numbers back into
''' two-digit strings, with front numbers red and back numbers blue in list views.
''' </summary>
Public Class SuperLotto
    ''' <summary>
    ''' The upper bound of 6 gives seven slots, and they all stay zero until filled.
    ''' </summary>
    Public Nums(6) As Integer

    Public Function ContainFBall(ByVal num As Integer) As Boolean
        For i As Integer = 0 To 4
            If Nums(i) = num Then Return True
        Next
        Return False
    End Function

    Public Function ContainBBall(ByVal num As Integer) As Boolean
        For i As Integer = 5 To 6
            If Nums(i) = num Then Return True
        Next
        Return False
    End Function

    Public Shared Function GetFromTxt(ByVal text As String, Optional ByVal showMsg As Boolean = False) As SuperLotto
        Dim numbers() As String
        Dim num As Integer

        ' Empty entries are dropped, so runs of spaces act as one separator; tabs and other
        ' characters are not separators.
        numbers = text.Split(" ".ToCharArray, StringSplitOptions.RemoveEmptyEntries)
        If numbers.Length <> 7 Then
            If showMsg Then MsgBox("开奖数据必须用空格隔开，并且必须为7个号码！", MsgBoxStyle.Information)
            Return Nothing
        End If

        For i As Integer = 0 To 6
            If Not Integer.TryParse(numbers(i), num) Then
                If showMsg Then MsgBox("开奖数据必须全部为数字！", MsgBoxStyle.Information)
                Return Nothing
            End If
            ' The slot position picks the allowed range. For example, "03 05 12 20 35 02 11"
            ' passes, but 13 in slot 5 fails the 1-12 check.
            If i <= 4 Then
                If num < 1 Or num > 35 Then
                    If showMsg Then MsgBox("前区号码必须为1-35！", MsgBoxStyle.Information)
                    Return Nothing
                End If
            Else
                If num < 1 Or num > 12 Then
                    If showMsg Then MsgBox("后区号码必须为1-12！", MsgBoxStyle.Information)
                    Return Nothing
                End If
            End If
        Next

        ' The instance is built only after all seven values pass, so a bad input never yields a
        ' partly filled draw.
        Dim sl As New SuperLotto
        For i As Integer = 0 To 6
            sl.Nums(i) = Convert.ToInt32(numbers(i))
        Next

        Return sl
    End Function

    Public Function ToLvItem() As ListViewItem.ListViewSubItem()
        Dim items(6) As ListViewItem.ListViewSubItem

        For i As Integer = 0 To 6
            items(i) = New ListViewItem.ListViewSubItem
            items(i).Text = Nums(i).ToString("00")
            If i <= 4 Then
                items(i).ForeColor = Color.Red
            Else
                items(i).ForeColor = Color.Blue
            End If
        Next

        Return items
    End Function

    Public Function ToText() As String
        Dim str As String

        str = Nums(0).ToString("00")
        For i As Integer = 1 To 6
            str &= " "
            str &= Nums(i).ToString("00")
        Next

        Return str
    End Function

End Class
