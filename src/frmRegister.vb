Imports System.Management

Public Class frmRegister

    Private Sub btnTry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTry.Click
        ' The button text set by the load handler picks the result: Ignore while the trial is
        ' still running, Cancel once it has expired.
        If btnTry.Text = "试用" Then
            Me.DialogResult = Windows.Forms.DialogResult.Ignore
        Else
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Takes the first non-empty disk serial number found through WMI and MD5-hashes it as bytes in
    ''' the system default encoding. It keeps the first 10 of the 16 hash bytes, giving 20 uppercase
    ''' hex digits.
    ''' </summary>
    Private Shared Function GetMacCode() As String
        Dim disk As ManagementObjectSearcher
        Dim disks As ManagementObjectCollection
        Dim physical As ManagementObject

        disk = New ManagementObjectSearcher("SELECT * FROM Win32_PhysicalMedia")
        disks = disk.Get
        GetMacCode = ""

        For Each physical In disks
            GetMacCode = physical("SerialNumber")
            If GetMacCode <> "" Then
                Exit For
            End If
        Next

        ' When no serial is found, this fixed text is hashed instead, so a code is still produced.
        If GetMacCode = "" Then GetMacCode = "Fail get SN"

        Dim md5 As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create()
        Dim s As Byte() = md5.ComputeHash(System.Text.Encoding.Default.GetBytes(GetMacCode))
        Dim mac As String = ""

        For i As Integer = 0 To 9 Step 1
            mac &= s(i).ToString("x2").ToUpper
        Next

        Return mac

    End Function

    ''' <summary>
    ''' The caller's code is uppercased because the expected code is uppercase hex. The machine code
    ''' is computed afresh here rather than read from the text box.
    ''' </summary>
    Public Shared Function ChkRegCode(ByVal code As String) As Boolean
        If code.ToUpper = getMd5Hash(GetMacCode()) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Wraps the input in the product name and a version string, hashes it, keeps 20 hex digits and
    ''' inserts dashes.
    ''' </summary>
    Private Shared Function getMd5Hash(ByVal input As String) As String
        Dim version As String = "30"
        Dim strName As String = "大乐透热温冷号统计分析工具"

        input = strName & input & version

        Dim md5 As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create()
        Dim s As Byte() = md5.ComputeHash(System.Text.Encoding.Default.GetBytes(input))
        Dim reg As String = ""

        For i As Integer = 0 To 9 Step 1
            reg &= s(i).ToString("x2").ToUpper
        Next
        ' Inserting at the highest index first keeps the lower positions valid. The 20 digits
        ' become four groups of five, such as AAAAA-BBBBB-CCCCC-DDDDD, 23 characters in all.
        reg = reg.Insert(15, "-")
        reg = reg.Insert(10, "-")
        reg = reg.Insert(5, "-")

        Return reg
    End Function

    Private Sub frmRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim reg As Microsoft.Win32.RegistryKey
        Dim startTime As Date

        ' The key is opened writable because OutTime may be set below. On the first run, the key
        ' is created with the current time as the trial start.
        reg = My.Computer.Registry.LocalMachine.OpenSubKey("Software\SuperLotto", True)
        If reg Is Nothing Then
            reg = My.Computer.Registry.LocalMachine.CreateSubKey("Software\SuperLotto")
            reg.SetValue("StartTime", Now())
            reg.SetValue("OutTime", False)
        End If

        startTime = reg.GetValue("StartTime")

        ' The trial lasts five days from StartTime. Once OutTime is True it stays True, so turning
        ' the clock back later does not reopen the trial.
        If CBool(reg.GetValue("OutTime")) OrElse (Now() - startTime) > New TimeSpan(5, 0, 0, 0) Then
            reg.SetValue("OutTime", True)
            btnTry.Text = "退出"
        Else
            btnTry.Text = "试用"
        End If

        txtMacCode.Text = GetMacCode()
    End Sub

    Private Sub btnReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReg.Click
        Dim reg As String = txtRegCode.Text.ToUpper

        ' The check uses the machine code shown in the text box, not a fresh GetMacCode call.
        If reg = getMd5Hash(txtMacCode.Text) Then
            Dim FileNum As Integer = FreeFile()

            ' Writes the accepted code as UTF-16 bytes in binary mode to Reg.dll beside the
            ' executable. The OK result then tells the caller that registration succeeded.
            FileOpen(FileNum, Application.StartupPath & "\Reg.dll", OpenMode.Binary)
            FilePut(FileNum, System.Text.Encoding.Unicode.GetBytes(reg))
            FileClose(FileNum)

            MessageBox.Show("感谢你注册了本软件！", "注册产品", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            MessageBox.Show("注册码不正确！请认真核对后输入。", "注册产品", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
End Class
