<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The jobs of frmMain, frmGraph and frmRegister that run without a modal dialog, and the rules of
' SuperLotto.GetFromTxt that they rest on.
Public Class DrawTests

    ' A form that was never shown ignores PerformClick; OnClick raises the Click that Handles wires.
    Private Shared Sub Press(ByVal button As Button)
        ' OnClick is protected, so it is found with the NonPublic and Instance flags and invoked
        ' with EventArgs.Empty as its single argument.
        GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(button, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Draws are typed and added in argument order, so BallData(i) and lsvData row i hold the i-th
    ''' argument.
    ''' </summary>
    Private Shared Function MainWith(ByVal ParamArray draws() As String) As frmMain
        Dim form As New frmMain
        For Each draw As String In draws
            form.TextBox1.Text = draw
            Press(form.btnAdd)
        Next
        Return form
    End Function

    <Fact>
    Public Sub AddAppendsANumberedRow()
        Dim form As frmMain = MainWith("01 02 03 04 05 06 07", "35 34 33 32 31 12 11")
        Assert.Equal(2, form.BallData.Count)
        Assert.Equal("35 34 33 32 31 12 11", form.BallData(1).ToText)
        Dim row As ListViewItem = form.lsvData.Items(1)
        Assert.Equal("2", row.Text)
        Assert.Equal("35", row.SubItems(1).Text)
        ' SubItems 1 to 7 hold the seven balls in draw order after the row number, so index 7 is
        ' the second back ball.
        Assert.Equal(Color.Blue, row.SubItems(7).ForeColor)
        Assert.True(form.DataChange)
    End Sub

    <Fact>
    Public Sub SelectingARowFillsTheTextBoxAndHighlightsIt()
        Dim form As frmMain = MainWith("01 02 03 04 05 06 07", "10 11 12 13 14 03 04")
        Dim row As ListViewItem = form.lsvData.Items(1)
        ' Setting Focused and Selected in code, with no click, is all the test does before
        ' expecting the draw in TextBox1 and the last cell in the system Highlight colour.
        row.Focused = True
        row.Selected = True
        Assert.Equal("10 11 12 13 14 03 04", form.TextBox1.Text)
        Assert.Equal(Color.FromName("Highlight"), row.SubItems(7).BackColor)
    End Sub

    <Fact>
    Public Sub EditReplacesTheFocusedDraw()
        Dim form As frmMain = MainWith("01 02 03 04 05 06 07", "10 11 12 13 14 03 04")
        form.lsvData.Items(0).Focused = True
        ' The single digits "2 1" are expected back as "02 01", so Edit stores the draw in the
        ' same padded form that ToText gives.
        form.TextBox1.Text = "09 08 07 06 05 2 1"
        Press(form.btnEdit)
        Assert.Equal("09 08 07 06 05 02 01", form.BallData(0).ToText)
        Assert.Equal("02", form.lsvData.Items(0).SubItems(6).Text)
        ' Eight cells, the row number plus seven balls, show that Edit rewrites the row's cells
        ' rather than appending to them.
        Assert.Equal(8, form.lsvData.Items(0).SubItems.Count)
        Assert.Equal("10 11 12 13 14 03 04", form.BallData(1).ToText)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheFocusedDrawAndRenumbers()
        Dim form As frmMain = MainWith("01 02 03 04 05 06 07", "10 11 12 13 14 03 04", "35 34 33 32 31 12 11")
        form.lsvData.Items(0).Focused = True
        Press(form.btnDel)
        Assert.Equal(2, form.BallData.Count)
        Assert.Equal("10 11 12 13 14 03 04", form.BallData(0).ToText)
        ' The remaining rows are expected to be renumbered from 1, not to keep their old numbers 2
        ' and 3.
        Assert.Equal({"1", "2"}, form.lsvData.Items.Cast(Of ListViewItem).Select(Function(item) item.Text))
        Assert.Equal("10", form.lsvData.Items(0).SubItems(1).Text)
    End Sub

    <Fact>
    Public Sub StatisticsCountSkipsSinceTheLastHit()
        Dim form As frmMain = MainWith("01 02 03 04 05 01 02", "06 07 08 09 10 03 04", "01 11 12 13 14 05 01")
        Press(form.Button1)
        ' The list has 35 front-ball lines followed by 12 back-ball lines, so item 35 is back ball
        ' 01.
        Assert.Equal(47, form.lstAnalysis.Items.Count)
        ' Front 01 is hit in draws 1 and 3: X, then 1 draw since that hit, then X again; front 35
        ' is never hit, so it counts 1 2 3 from the start.
        Assert.Equal("前区01:X 1 X ", form.lstAnalysis.Items(0))
        Assert.Equal("前区35:1 2 3 ", form.lstAnalysis.Items(34))
        Assert.Equal("后区01:X 1 X ", form.lstAnalysis.Items(35))
        Assert.Equal("后区02:X 1 2 ", form.lstAnalysis.Items(36))
    End Sub

    <Fact>
    Public Sub ChartHasARowPerDrawAndHeader33DrawnOnce()
        ' 33 draws without 33: the last row shows "33" in column 33, as its header must.
        Dim draws As List(Of SuperLotto) = Global.大乐透热温冷号统计分析工具.My.MyProject.Forms.frmMain.BallData
        draws.Clear()
        For i As Integer = 1 To 33
            draws.Add(SuperLotto.GetFromTxt("01 02 03 04 05 01 02"))
        Next
        Dim chart As Bitmap = New frmGraph().DrawGraph()
        ' The list is cleared before the assertions, so a failing assertion cannot leave 33 draws
        ' behind for other tests.
        draws.Clear()
        ' The chart is 48 columns of 30 px by 35 rows of 20 px.
        Assert.Equal(New Size(48 * 30, 35 * 20), chart.Size)
        ' The loops skip each cell's edge pixels and compare only the inside of column 33 in row
        ' 34 with the same cell in row 1.
        For x As Integer = 33 * 30 + 1 To 34 * 30 - 1
            For y As Integer = 1 To 19
                Assert.Equal(chart.GetPixel(x, 34 * 20 + y), chart.GetPixel(x, 20 + y))
            Next
        Next
    End Sub

    <Fact>
    Public Sub WrongRegistrationCodeIsRefused()
        Assert.False(frmRegister.ChkRegCode("ABCDE-12345-ABCDE-12345"))
    End Sub

    ''' <summary>
    ''' Each case breaks one rule: six numbers, a non-number, a front ball of 0 or 36, a back ball
    ''' of 0 or 13, or a fraction.
    ''' </summary>
    <Theory>
    <InlineData("01 02 03 04 05 06")>
    <InlineData("01 02 03 04 aa 06 07")>
    <InlineData("00 02 03 04 05 06 07")>
    <InlineData("01 02 03 04 36 06 07")>
    <InlineData("01 02 03 04 05 00 07")>
    <InlineData("01 02 03 04 05 06 13")>
    <InlineData("01 02 03 04 05 1.5 07")>
    Public Sub GetFromTxtRefusesBadDraws(ByVal text As String)
        Assert.Null(SuperLotto.GetFromTxt(text))
    End Sub

    <Fact>
    Public Sub GetFromTxtTakesTheRangeEndsAndExtraSpaces()
        ' Leading, doubled and trailing spaces are accepted, and 35 and 12 are the upper ends of
        ' the front and back ranges.
        Dim draw As SuperLotto = SuperLotto.GetFromTxt("  1 35  2 3 4   12 1 ")
        Assert.Equal("01 35 02 03 04 12 01", draw.ToText)
        Assert.True(draw.ContainFBall(35))
        ' 12 appears only as a back ball, so ContainFBall looks at the first five balls only.
        Assert.False(draw.ContainFBall(12))
        Assert.True(draw.ContainBBall(12))
    End Sub

End Class
