''' <summary>
''' Draws a trend chart of the records in frmMain.BallData into a bitmap and shows it in PictureBox1
''' when the form loads. Columns hold front numbers 01–35 and back numbers 01–12. For each number,
''' every record's cell shows X when that record contains the number, or else how many records have
''' passed since its last X. Right-clicking the picture saves the chart as a BMP file.
''' </summary>
Public Class frmGraph
    Private Sub frmGraph_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Bmp As Bitmap = DrawGraph()
        PictureBox1.Size = Bmp.Size
        PictureBox1.Image = Bmp
    End Sub

    '绘制走势图
    Public Function DrawGraph() As Bitmap
        Dim i, j, k As Integer
        Dim X, Y As Integer
        Dim Str As String
        Dim Bmp As Bitmap
        Dim G As Graphics
        Dim Size As SizeF
        Dim EachW As Integer = 30 '每个方框的宽度
        Dim EachH As Integer = 20 '每个方框的高度
        Dim FontSize As Integer = 9
        Dim EachFont As New Font("宋体", FontSize)

        ' The chart has 48 columns: one index column, 35 front columns and 12 back columns, giving
        ' 1440 px. It has two header rows plus one row per record, so 10 records give a height of
        ' 240 px.
        X = EachW * 48
        Y = (2 + frmMain.BallData.Count()) * EachH
#Region "创建位图"
        Bmp = New Bitmap(X, Y)
        G = Graphics.FromImage(Bmp)
        Size = G.MeasureString("A", EachFont)
        ' The width of one character, shrunk by 4 px, is used to centre each string: the cell
        ' width minus this width times the character count, halved.
        Size.Width -= 4
        Size.Height -= 4
#End Region

#Region "设置背景"
        G.Clear(Color.White)
        ' i = 0, 2, …, 46 shades columns 1, 3, …, 47 below the top header row.
        For i = 0 To 46 Step 2
            G.FillRectangle(Brushes.LightGray, EachW * (i + 1), EachH, EachW, Y - EachH)
        Next
        G.DrawRectangle(Pens.Black, 0, 0, X, Y)
        G.DrawLine(Pens.Black, 0, EachH * 2, X, EachH * 2)
        G.DrawLine(Pens.Black, EachW, 0, EachW, Y)
        G.DrawLine(Pens.Black, EachW, EachH, X, EachH)
        ' Separates the front columns (1–35) from the back columns (36–47).
        G.DrawLine(Pens.Black, EachW * 36, 0, EachW * 36, Y)

        For i = 1 To 35
            G.DrawLine(Pens.Black, EachW * (1 + i), EachH, EachW * (1 + i), Y)
            ' Number i is labelled in column i of the second header row.
            G.DrawString(i.ToString("00"), EachFont, Brushes.Red, EachW * (1 + i - 1) + (EachW - Size.Width * 2) / 2, EachH + (EachH - Size.Height) / 2)
        Next

        For i = 1 To 12
            G.DrawLine(Pens.Black, EachW * (36 + i), EachH, EachW * (36 + i), Y)
            G.DrawString(i.ToString("00"), EachFont, Brushes.Blue, EachW * (36 + i - 1) + (EachW - Size.Width * 2) / 2, EachH + (EachH - Size.Height) / 2)
        Next
        G.DrawString("12", EachFont, Brushes.Blue, EachW * 51 + (EachW - Size.Width * 2) / 2, EachH + (EachH - Size.Height) / 2)

        G.DrawString("序号", EachFont, Brushes.Black, (EachW - Size.Width * 4) / 2, (EachH * 2 - Size.Height) / 2)
        G.DrawString("前                        区", EachFont, Brushes.Red, EachW + (EachW * 35 - 28 * Size.Width) / 2, (EachH - Size.Height) / 2)
        G.DrawString("后                  区", EachFont, Brushes.Blue, EachW * 36 + (EachW * 12 - 22 * Size.Width) / 2, (EachH - Size.Height) / 2)

        For i = 1 To frmMain.BallData.Count()
            G.DrawLine(Pens.Black, 0, EachH * (2 + i), X, EachH * (2 + i))
            G.DrawString(i.ToString("00"), EachFont, Brushes.Black, (EachW - Size.Width * 2) / 2, EachH * (2 + i - 1) + (EachH - Size.Height) / 2)
        Next
#End Region

#Region "填充内容"
        ' k counts consecutive records without j and resets on a hit. For example, hits in records
        ' 0 and 3 print X, 1, 2, X.
        For j = 1 To 35
            k = 0
            For i = 0 To frmMain.BallData.Count() - 1
                If frmMain.BallData(i).ContainFBall(j) Then
                    Str = "X"
                    k = 0
                Else
                    k += 1
                    Str = k.ToString()
                End If
                ' Record i goes in pixel row 2+i, below both header rows, and Str.Length keeps
                ' multi-digit counts centred.
                G.DrawString(Str, EachFont, Brushes.Red, (1 + j - 1) * EachW + (EachW - Size.Width * Str.Length) / 2, EachH * (2 + i) + (EachH - Size.Height) / 2)
            Next
        Next

        ' Applies the same counting to back numbers, in blue, starting at column 36.
        For j = 1 To 12
            k = 0
            For i = 0 To frmMain.BallData.Count() - 1
                If frmMain.BallData(i).ContainBBall(j) Then
                    Str = "X"
                    k = 0
                Else
                    k += 1
                    Str = k.ToString()
                End If
                G.DrawString(Str, EachFont, Brushes.Blue, (36 + j - 1) * EachW + (EachW - Size.Width * Str.Length) / 2, EachH * (2 + i) + (EachH - Size.Height) / 2)
            Next
        Next
#End Region

        ' The bitmap is not disposed, because the caller keeps it as PictureBox1.Image.
        G.Dispose()
        EachFont.Dispose()
        Return Bmp
    End Function

    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        Dim Dlg As SaveFileDialog

        ' Only the right button opens the save dialog.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dlg = New SaveFileDialog()
            Dlg.Title = "保存走势图"
            Dlg.Filter = "位图文件(*.bmp)|*.bmp"
            Dlg.FilterIndex = 0
            If Dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                PictureBox1.Image.Save(Dlg.FileName, Imaging.ImageFormat.Bmp)
            End If
            Dlg.Dispose()
        End If
    End Sub
End Class
