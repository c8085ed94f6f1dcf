''' <summary>
''' Keeps the draw history as SuperLotto records in BallData and shows the same records as rows of
''' lsvData, with the handlers keeping row i matched to BallData(i) and its first column showing
''' i+1. On Shown it checks a registration file, shows the notice and loads history.txt. Add, edit,
''' delete and clear change both collections and set DataChange. Save rewrites history.txt and
''' resets DataChange, and FormClosing reads the flag to offer saving. Button1 turns BallData into a
''' per-number gap table in lstAnalysis, which a right-click writes to a text file.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' DataChange becomes True on add, edit, delete and clear, and only btnSave_Click sets it back
    ''' to False.
    ''' </summary>
    Public BallData As New List(Of SuperLotto), DataChange As Boolean = False

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' 关闭窗体时的一些处理
        If DataChange Then
            Select Case MsgBox("检测到开奖数据发生变化，是否保存数据？", MsgBoxStyle.YesNoCancel)
                Case vbYes
                    ' Yes saves through the Save button's handler, which also resets DataChange
                    ' and shows its own message before the close goes on.
                    btnSave_Click(sender, e)
                    ' 继续执行：关闭窗体
                Case vbNo
                    ' 直接关闭窗体
                Case vbCancel
                    ' Cancelling keeps the form open with the unsaved records still in memory.
                    e.Cancel = True  ' 取消关闭
            End Select
        End If
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' 欢迎界面
        frmWelcome.ShowDialog()

        ' This sets the item height of lstAnalysis to 16 pixels, replacing the designer's 12.
        lstAnalysis.ItemHeight = 16
    End Sub

    Private Sub frmMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' 读取注册信息
        ' 注册文件
        ' 寻找Reg.dll文件，读出其中内容，在进行匹配
        Dim Registered As Boolean
        ' A missing registration file counts as unregistered and leads straight to the
        ' registration dialog.
        If System.IO.File.Exists(Application.StartupPath & "\Reg.dll") Then
            Dim RegFileNumber As Integer = FreeFile()
            FileOpen(RegFileNumber, Application.StartupPath & "\Reg.dll", OpenMode.Binary)
            ' An upper bound of 45 gives 46 bytes, which FileGet fills from the start of the file;
            ' decoded as UTF-16 they make 23 characters for ChkRegCode to check.
            Dim regBytes(45) As Byte
            FileGet(RegFileNumber, regBytes)
            Dim bytesString As String = System.Text.Encoding.Unicode.GetString(regBytes)
            If frmRegister.ChkRegCode(bytesString) Then
                Registered = True
            Else
                Registered = False
            End If
        Else
            Registered = False
        End If
        If Not Registered Then
            ' Cancel on the registration dialog ends the program before the notice or any history
            ' is loaded; any other result continues and disposes the dialog.
            If frmRegister.ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then Application.Exit() : Return
            frmRegister.Dispose()
        End If
        ' ======
        ' 公告
        frmNotice.ShowDialog(Me)
        ' 读取history.txt中的信息
        If System.IO.File.Exists(Application.StartupPath & "\history.txt") Then
            Dim readHistory As New System.IO.StreamReader(Application.StartupPath & "\history.txt")
            While Not readHistory.EndOfStream
                ' Lines that GetFromTxt turns into Nothing are skipped, so row numbers count
                ' parsed records, not file lines.
                Dim tGame As SuperLotto = SuperLotto.GetFromTxt(readHistory.ReadLine, False)
                If Not tGame Is Nothing Then BallData.Add(tGame)
            End While
            readHistory.Close()
            lsvData.Items.Clear()
            ' All rows are built first and added in one AddRange; with no records the bound is -1
            ' and the array is empty.
            Dim lvItemArray(BallData.Count - 1) As ListViewItem
            For i As Integer = 0 To BallData.Count - 1
                lvItemArray(i) = New ListViewItem((i + 1).ToString)
                ' Per-cell styles are turned on so the selection handler can colour each subitem
                ' separately.
                lvItemArray(i).UseItemStyleForSubItems = False
                lvItemArray(i).SubItems.AddRange(BallData(i).ToLvItem)
            Next
            lsvData.Items.AddRange(lvItemArray)
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            ' Any failure to start the browser is reported as a missing default browser.
            Process.Start("http://lotto-store-001.example")
        Catch ex As Exception
            MsgBox("系统没有设置默认浏览器地址！", MsgBoxStyle.Information, "访问店铺")
        End Try
    End Sub

    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.Click
        frmNotice.ShowDialog(Me)
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' 添加记录
        ' 取得要添加的记录
        Dim newGame As SuperLotto = SuperLotto.GetFromTxt(TextBox1.Text, True)
        ' 没有出错的话在列表视图中新添加一行
        If Not newGame Is Nothing Then
            ' 添加至buffer
            BallData.Add(newGame)
            ' 添加至ListView
            Dim newItem As New ListViewItem((lsvData.Items.Count + 1).ToString)
            ' The row number is the old row count plus one, which equals the new BallData.Count
            ' while both lists stay in step.
            newItem.UseItemStyleForSubItems = False
            newItem.SubItems.AddRange(newGame.ToLvItem)
            lsvData.Items.Add(newItem)
            DataChange = True
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' 保存history.txt
        Dim sfilePath As String = Application.StartupPath & "\history.txt"
        ' Overwrites history.txt in the system's default ANSI encoding, writing one ToText line
        ' per record in list order.
        Dim swGames As New System.IO.StreamWriter(sfilePath, False, System.Text.Encoding.Default)
        For i As Integer = 0 To BallData.Count - 1
            swGames.WriteLine(BallData(i).ToText)
        Next
        swGames.Close()
        DataChange = False
        MsgBox("数据成功保存至history.txt！", MsgBoxStyle.Information)
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' 修改数据
        ' 若focusedItem不为空，则修改之
        ' 取得要修改的记录
        Dim focusedItem As ListViewItem = lsvData.FocusedItem
        ' Uses the focused row, not the selection, and replaces the record at that row's index.
        If Not focusedItem Is Nothing Then
            ' 取得修改的记录
            Dim newGame As SuperLotto = SuperLotto.GetFromTxt(TextBox1.Text, True)
            If Not newGame Is Nothing Then
                ' 添加至buffer
                BallData(focusedItem.Index) = newGame
                ' 修改bList
                For i As Integer = 1 To 7
                    ' Only columns 1 to 7 are rewritten, from Nums(0) to Nums(6) in two digits,
                    ' e.g. 5 shows as "05"; the row number column stays.
                    focusedItem.SubItems(i).Text = newGame.Nums(i - 1).ToString("00")
                Next
                DataChange = True
            End If
        Else
            MsgBox("请先选择要修改的开奖期数！", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        ' 删除数据
        ' 若有焦点，则删除之，并重新为序号列赋值
        If Not lsvData.FocusedItem Is Nothing Then
            ' 从bList中删除
            Dim index As Integer = lsvData.FocusedItem.Index
            ' The index is read before Remove, because a removed row's Index becomes -1.
            lsvData.FocusedItem.Remove()
            BallData.RemoveAt(index)
            ' 修改序号列
            For i As Integer = index To lsvData.Items.Count - 1
                ' Renumbering starts at the removed position: deleting row 3 of 5 turns the old
                ' rows 4 and 5 into "3" and "4".
                lsvData.Items(i).Text = (i + 1).ToString
            Next
            DataChange = True
        End If
    End Sub

    Private Sub lsvData_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles lsvData.ItemSelectionChanged
        ' ************
        ' 修改选择项目的颜色
        ' ************
        If e.IsSelected Then
            For i As Integer = 0 To 7
                ' Columns 0 to 7 cover the row number and the seven number cells, each coloured on
                ' its own because item styles are off.
                e.Item.SubItems(i).BackColor = Color.FromName("Highlight")
            Next
        Else
            For i As Integer = 0 To 7
                e.Item.SubItems(i).BackColor = Color.White
            Next
        End If
    End Sub

    Private Sub lsvData_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvData.SelectedIndexChanged
        ' **********
        ' 修改TextBox中的内容以匹配选中行数
        ' **********
        Dim focusedItem As ListViewItem = lsvData.FocusedItem
        If Not focusedItem Is Nothing Then
            ' A row detached from the list has Index -1. Focus then moves to the row whose number
            ' matches its text, or to the last row while one is left. For example, row "5" with four
            ' rows left focuses row 4.
            If focusedItem.Index >= 0 Then
                ' The text box mirrors the focused record's text, so Edit starts from its current
                ' values.
                TextBox1.Text = BallData(focusedItem.Index).ToText
            Else
                ' Text here is the number the row showed before it was removed.
                If Convert.ToInt32(focusedItem.Text) <= lsvData.Items.Count Then
                    lsvData.Items(Convert.ToInt32(focusedItem.Text) - 1).Focused = True
                ElseIf lsvData.Items.Count > 0 Then
                    lsvData.Items(lsvData.Items.Count - 1).Focused = True
                End If

            End If
        End If
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' 清空全部数据
        If MsgBox("确实要清空全部数据吗？", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = vbYes Then
            ' Both collections are cleared together, and the flag means closing then offers to
            ' save an empty history.txt.
            lsvData.Items.Clear()
            BallData.Clear()
            DataChange = True
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' 统计
        lstAnalysis.Items.Clear()
        ' For each front number 1 to 35, the records are walked in list order; a hit writes X and
        ' resets the counter, a miss writes the count of misses since the last hit.
        For i As Integer = 1 To 35
            Dim tempString As String = "前区" & i.ToString("00") & ":"
            Dim skip As Integer = 0, j As Integer
            For j = 0 To BallData.Count - 1
                If BallData(j).ContainFBall(i) Then
                    tempString &= "X"
                    skip = 0
                Else
                    skip += 1
                    ' For example absent, absent, present, absent gives "1 2 X 1 " with a trailing
                    ' space.
                    tempString &= skip.ToString
                End If
                tempString &= " "
            Next
            lstAnalysis.Items.Add(tempString)
        Next
        ' The back numbers 1 to 12 use the same gap count, tested with ContainBBall.
        For i As Integer = 1 To 12
            Dim tempString As String = "后区" & i.ToString("00") & ":"
            Dim skip As Integer = 0, j As Integer
            For j = 0 To BallData.Count - 1
                If BallData(j).ContainBBall(i) Then
                    tempString &= "X"
                    skip = 0
                Else
                    skip += 1
                    tempString &= skip.ToString
                End If
                tempString &= " "
            Next
            lstAnalysis.Items.Add(tempString)
        Next
    End Sub

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        ' 显示走势图
        frmGraph.Show(Me)
    End Sub

    Private Sub lstAnalysis_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstAnalysis.MouseDown
        ' 右键保存内容
        If e.Button = MouseButtons.Right Then
            Dim saveDlg As New SaveFileDialog
            saveDlg.Title = "保存统计数据"
            saveDlg.Filter = "统计数据(*.txt)|*.txt"
            saveDlg.FilterIndex = 0
            If saveDlg.ShowDialog = DialogResult.OK Then
                Dim swAnalyze As New System.IO.StreamWriter(saveDlg.FileName, False, System.Text.Encoding.Default)
                For i As Integer = 0 To lstAnalysis.Items.Count - 1
                    ' Each list line is written as its text, one per line, in the default ANSI
                    ' encoding.
                    swAnalyze.WriteLine(lstAnalysis.Items(i))
                Next
                swAnalyze.Close()
            End If
        End If
    End Sub

End Class
