<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MessageFrm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TxtTitle = New System.Windows.Forms.Label
        Me.ButtonClose = New System.Windows.Forms.Button
        Me.PicClose = New System.Windows.Forms.PictureBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TxtContent = New System.Windows.Forms.Label
        Me.ButtonNext = New System.Windows.Forms.Button
        CType(Me.PicClose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtTitle
        '
        Me.TxtTitle.AutoSize = True
        Me.TxtTitle.BackColor = System.Drawing.Color.Transparent
        Me.TxtTitle.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtTitle.ForeColor = System.Drawing.Color.DarkRed
        Me.TxtTitle.Location = New System.Drawing.Point(66, 13)
        Me.TxtTitle.Name = "TxtTitle"
        Me.TxtTitle.Size = New System.Drawing.Size(70, 12)
        Me.TxtTitle.TabIndex = 0
        Me.TxtTitle.Text = "任务提醒："
        '
        'ButtonClose
        '
        Me.ButtonClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonClose.ForeColor = System.Drawing.Color.DimGray
        Me.ButtonClose.Location = New System.Drawing.Point(257, 85)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(52, 21)
        Me.ButtonClose.TabIndex = 3
        Me.ButtonClose.Text = "关闭"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'PicClose
        '
        Me.PicClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicClose.Image = Global.EcsClient.My.Resources.Resources.messageClose
        Me.PicClose.Location = New System.Drawing.Point(294, 1)
        Me.PicClose.Name = "PicClose"
        Me.PicClose.Size = New System.Drawing.Size(20, 17)
        Me.PicClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicClose.TabIndex = 4
        Me.PicClose.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 6000
        '
        'TxtContent
        '
        Me.TxtContent.BackColor = System.Drawing.Color.Transparent
        Me.TxtContent.ForeColor = System.Drawing.Color.DimGray
        Me.TxtContent.Location = New System.Drawing.Point(66, 35)
        Me.TxtContent.Name = "TxtContent"
        Me.TxtContent.Size = New System.Drawing.Size(237, 66)
        Me.TxtContent.TabIndex = 5
        Me.TxtContent.Text = "大家好！" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "很高兴在这里见到大家，请多多关照。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "李明 10000000000" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2010年12月31日"
        '
        'ButtonNext
        '
        Me.ButtonNext.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonNext.ForeColor = System.Drawing.Color.DimGray
        Me.ButtonNext.Location = New System.Drawing.Point(203, 85)
        Me.ButtonNext.Name = "ButtonNext"
        Me.ButtonNext.Size = New System.Drawing.Size(52, 21)
        Me.ButtonNext.TabIndex = 6
        Me.ButtonNext.Text = "下一条"
        Me.ButtonNext.UseVisualStyleBackColor = True
        '
        'MessageFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.EcsClient.My.Resources.Resources.message
        Me.ClientSize = New System.Drawing.Size(315, 110)
        Me.Controls.Add(Me.ButtonNext)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.TxtContent)
        Me.Controls.Add(Me.PicClose)
        Me.Controls.Add(Me.TxtTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MessageFrm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "MessageFrm"
        Me.TopMost = True
        CType(Me.PicClose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtTitle As System.Windows.Forms.Label
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents PicClose As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TxtContent As System.Windows.Forms.Label
    Friend WithEvents ButtonNext As System.Windows.Forms.Button
End Class
