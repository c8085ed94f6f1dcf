''' <summary>
''' A timed splash form that closes itself with OK on the first Timer1 tick after it is shown.
''' </summary>
Public Class frmWelcome

    Private Sub frmWelcome_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
