<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class login
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelCompany = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboDept = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ComboEmp = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextPass = New System.Windows.Forms.TextBox
        Me.ButtonLogin = New System.Windows.Forms.Button
        Me.ButtonSetIp = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LabelCompany
        '
        Me.LabelCompany.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelCompany.Location = New System.Drawing.Point(12, 15)
        Me.LabelCompany.Name = "LabelCompany"
        Me.LabelCompany.Size = New System.Drawing.Size(296, 20)
        Me.LabelCompany.TabIndex = 0
        Me.LabelCompany.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(40, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "部门："
        '
        'ComboDept
        '
        Me.ComboDept.DisplayMember = "Value"
        Me.ComboDept.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboDept.Location = New System.Drawing.Point(87, 50)
        Me.ComboDept.Name = "ComboDept"
        Me.ComboDept.Size = New System.Drawing.Size(180, 20)
        Me.ComboDept.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(40, 86)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "员工："
        '
        'ComboEmp
        '
        Me.ComboEmp.DisplayMember = "Value"
        Me.ComboEmp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboEmp.Location = New System.Drawing.Point(87, 82)
        Me.ComboEmp.Name = "ComboEmp"
        Me.ComboEmp.Size = New System.Drawing.Size(180, 20)
        Me.ComboEmp.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(40, 118)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 12)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "密码："
        '
        'TextPass
        '
        Me.TextPass.Location = New System.Drawing.Point(87, 114)
        Me.TextPass.MaxLength = 50
        Me.TextPass.Name = "TextPass"
        Me.TextPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextPass.Size = New System.Drawing.Size(180, 21)
        Me.TextPass.TabIndex = 6
        '
        'ButtonLogin
        '
        Me.ButtonLogin.Location = New System.Drawing.Point(192, 155)
        Me.ButtonLogin.Name = "ButtonLogin"
        Me.ButtonLogin.Size = New System.Drawing.Size(75, 23)
        Me.ButtonLogin.TabIndex = 7
        Me.ButtonLogin.Text = "登录"
        Me.ButtonLogin.UseVisualStyleBackColor = True
        '
        'ButtonSetIp
        '
        Me.ButtonSetIp.Location = New System.Drawing.Point(87, 155)
        Me.ButtonSetIp.Name = "ButtonSetIp"
        Me.ButtonSetIp.Size = New System.Drawing.Size(90, 23)
        Me.ButtonSetIp.TabIndex = 8
        Me.ButtonSetIp.Text = "服务器地址"
        Me.ButtonSetIp.UseVisualStyleBackColor = True
        '
        'login
        '
        Me.AcceptButton = Me.ButtonLogin
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(320, 200)
        Me.Controls.Add(Me.ButtonSetIp)
        Me.Controls.Add(Me.ButtonLogin)
        Me.Controls.Add(Me.TextPass)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ComboEmp)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboDept)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LabelCompany)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "login"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "用户登录"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelCompany As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboDept As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboEmp As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextPass As System.Windows.Forms.TextBox
    Friend WithEvents ButtonLogin As System.Windows.Forms.Button
    Friend WithEvents ButtonSetIp As System.Windows.Forms.Button
End Class
