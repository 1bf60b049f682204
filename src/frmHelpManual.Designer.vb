<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHelpManual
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHelpManual))
        Me.LblExplanation = New System.Windows.Forms.Label
        Me.LinkLabel = New System.Windows.Forms.LinkLabel
        Me.LblToHP = New System.Windows.Forms.Label
        Me.BtnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LblExplanation
        '
        Me.LblExplanation.AutoSize = True
        Me.LblExplanation.Location = New System.Drawing.Point(12, 26)
        Me.LblExplanation.Name = "LblExplanation"
        Me.LblExplanation.Size = New System.Drawing.Size(269, 12)
        Me.LblExplanation.TabIndex = 0
        Me.LblExplanation.Text = "イントラ番人のマニュアルは下記のHPにて扱っております。"
        '
        'LinkLabel
        '
        Me.LinkLabel.AutoSize = True
        Me.LinkLabel.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.LinkLabel.Location = New System.Drawing.Point(38, 86)
        Me.LinkLabel.Name = "LinkLabel"
        Me.LinkLabel.Size = New System.Drawing.Size(323, 12)
        Me.LinkLabel.TabIndex = 1
        Me.LinkLabel.TabStop = True
        Me.LinkLabel.Text = "http://www.vendor.example/intra-bannin/info_manual.html"
        '
        'LblToHP
        '
        Me.LblToHP.AutoSize = True
        Me.LblToHP.Location = New System.Drawing.Point(12, 65)
        Me.LblToHP.Name = "LblToHP"
        Me.LblToHP.Size = New System.Drawing.Size(138, 12)
        Me.LblToHP.TabIndex = 2
        Me.LblToHP.Text = "イントラ番人マニュアルページ"
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(314, 118)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(75, 23)
        Me.BtnClose.TabIndex = 3
        Me.BtnClose.Text = "閉じる"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'frmHelpManual
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(401, 153)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.LblToHP)
        Me.Controls.Add(Me.LinkLabel)
        Me.Controls.Add(Me.LblExplanation)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmHelpManual"
        Me.Text = "操作方法"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblExplanation As System.Windows.Forms.Label
    Friend WithEvents LinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents LblToHP As System.Windows.Forms.Label
    Friend WithEvents BtnClose As System.Windows.Forms.Button
End Class
