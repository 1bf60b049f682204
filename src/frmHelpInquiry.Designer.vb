<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmHelpInquiry
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmHelpInquiry))
        Me.BtnClose = New System.Windows.Forms.Button
        Me.LblSentences = New System.Windows.Forms.Label
        Me.LinkLabel = New System.Windows.Forms.LinkLabel
        Me.LblHp = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(259, 102)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(75, 23)
        Me.BtnClose.TabIndex = 0
        Me.BtnClose.Text = "閉じる"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'LblSentences
        '
        Me.LblSentences.AutoSize = True
        Me.LblSentences.Location = New System.Drawing.Point(12, 18)
        Me.LblSentences.Name = "LblSentences"
        Me.LblSentences.Size = New System.Drawing.Size(250, 12)
        Me.LblSentences.TabIndex = 1
        Me.LblSentences.Text = "お問い合わせは下記のアドレスから入力してください。"
        '
        'LinkLabel
        '
        Me.LinkLabel.AutoSize = True
        Me.LinkLabel.Location = New System.Drawing.Point(31, 76)
        Me.LinkLabel.Name = "LinkLabel"
        Me.LinkLabel.Size = New System.Drawing.Size(286, 12)
        Me.LinkLabel.TabIndex = 2
        Me.LinkLabel.TabStop = True
        Me.LinkLabel.Text = "https://www.vendor.example/intra-bannin/inquiry/"
        '
        'LblHp
        '
        Me.LblHp.AutoSize = True
        Me.LblHp.Location = New System.Drawing.Point(31, 55)
        Me.LblHp.Name = "LblHp"
        Me.LblHp.Size = New System.Drawing.Size(150, 12)
        Me.LblHp.TabIndex = 3
        Me.LblHp.Text = "イントラ番人　お問い合わせHP"
        '
        'FrmHelpInquiry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(346, 137)
        Me.Controls.Add(Me.LblHp)
        Me.Controls.Add(Me.LinkLabel)
        Me.Controls.Add(Me.LblSentences)
        Me.Controls.Add(Me.BtnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmHelpInquiry"
        Me.Text = "お問い合わせ"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents LblSentences As System.Windows.Forms.Label
    Friend WithEvents LinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents LblHp As System.Windows.Forms.Label
End Class
