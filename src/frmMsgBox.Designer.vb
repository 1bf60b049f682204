<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMsgBox
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMsgBox))
        Me.Message = New System.Windows.Forms.Label
        Me.BtnOk = New System.Windows.Forms.Button
        Me.BtnCancel = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PnlOk = New System.Windows.Forms.Panel
        Me.PnlCancel = New System.Windows.Forms.Panel
        Me.BtnTxt = New System.Windows.Forms.Button
        Me.PnlTxt = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Message
        '
        Me.Message.AutoSize = True
        Me.Message.Location = New System.Drawing.Point(22, 19)
        Me.Message.Name = "Message"
        Me.Message.Size = New System.Drawing.Size(50, 12)
        Me.Message.TabIndex = 0
        Me.Message.Text = "Message"
        '
        'BtnOk
        '
        Me.BtnOk.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnOk.Location = New System.Drawing.Point(11, 0)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(91, 35)
        Me.BtnOk.TabIndex = 1
        Me.BtnOk.Text = "OK"
        Me.BtnOk.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnCancel.Location = New System.Drawing.Point(112, 0)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(91, 35)
        Me.BtnCancel.TabIndex = 2
        Me.BtnCancel.Text = "キャンセル"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BtnOk)
        Me.Panel1.Controls.Add(Me.PnlOk)
        Me.Panel1.Controls.Add(Me.BtnCancel)
        Me.Panel1.Controls.Add(Me.PnlCancel)
        Me.Panel1.Controls.Add(Me.BtnTxt)
        Me.Panel1.Controls.Add(Me.PnlTxt)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 51)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(333, 45)
        Me.Panel1.TabIndex = 3
        '
        'PnlOk
        '
        Me.PnlOk.Dock = System.Windows.Forms.DockStyle.Right
        Me.PnlOk.Location = New System.Drawing.Point(102, 0)
        Me.PnlOk.Name = "PnlOk"
        Me.PnlOk.Size = New System.Drawing.Size(10, 35)
        Me.PnlOk.TabIndex = 4
        '
        'PnlCancel
        '
        Me.PnlCancel.Dock = System.Windows.Forms.DockStyle.Right
        Me.PnlCancel.Location = New System.Drawing.Point(203, 0)
        Me.PnlCancel.Name = "PnlCancel"
        Me.PnlCancel.Size = New System.Drawing.Size(10, 35)
        Me.PnlCancel.TabIndex = 5
        '
        'BtnTxt
        '
        Me.BtnTxt.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnTxt.Location = New System.Drawing.Point(213, 0)
        Me.BtnTxt.Name = "BtnTxt"
        Me.BtnTxt.Size = New System.Drawing.Size(110, 35)
        Me.BtnTxt.TabIndex = 4
        Me.BtnTxt.Text = "txt"
        Me.BtnTxt.UseVisualStyleBackColor = True
        '
        'PnlTxt
        '
        Me.PnlTxt.Dock = System.Windows.Forms.DockStyle.Right
        Me.PnlTxt.Location = New System.Drawing.Point(323, 0)
        Me.PnlTxt.Name = "PnlTxt"
        Me.PnlTxt.Size = New System.Drawing.Size(10, 35)
        Me.PnlTxt.TabIndex = 4
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 35)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(333, 10)
        Me.Panel2.TabIndex = 3
        '
        'frmMsgBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(333, 96)
        Me.Controls.Add(Me.Message)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMsgBox"
        Me.Text = "メッセージ"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Message As System.Windows.Forms.Label
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PnlOk As System.Windows.Forms.Panel
    Friend WithEvents PnlTxt As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents BtnTxt As System.Windows.Forms.Button
    Friend WithEvents PnlCancel As System.Windows.Forms.Panel
End Class
