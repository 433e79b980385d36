''' <summary>
''' Asks for the company key. Save rejects an empty entry with a message. Otherwise it sets
''' g_CompanyKey, stores the key encrypted by MyDesCompany under SYS/COMP_KEY and closes with OK.
''' Cancel closes without saving.
''' </summary>
Public Class CompKeyFrm

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        If TextKey.Text = "" Then
            MessageBox.Show("请输入公司密钥。")
            Return
        End If
        g_CompanyKey = TextKey.Text
        WriteEcsSetting("SYS", "COMP_KEY", MyDesCompany.Encrypt(g_CompanyKey))
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.Close()
    End Sub
End Class
