''' <summary>
''' Collects a server host or IP address and a port, returning DialogResult OK only when both text
''' boxes are non-empty.
''' </summary>
Public Class SetIpFrm

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        If TextIP.Text = "" Then
            MessageBox.Show("请设置服务器域名或IP地址。")
            Return
        End If
        If TextPORT.Text = "" Then
            MessageBox.Show("请设置服务器端口。")
            Return
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        ' Closing without setting DialogResult makes ShowDialog report Cancel.
        Me.Close()
    End Sub


    Private Sub SetIpFrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Brings the dialog to the front when it is shown.
        Me.Activate()
    End Sub
End Class
