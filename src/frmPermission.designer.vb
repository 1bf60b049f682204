<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPermission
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPermission))
        Me.TxtPermission = New System.Windows.Forms.TextBox()
        Me.RadioAgree = New System.Windows.Forms.RadioButton()
        Me.RadioNotAgree = New System.Windows.Forms.RadioButton()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtPermission
        '
        Me.TxtPermission.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPermission.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtPermission.Location = New System.Drawing.Point(0, 0)
        Me.TxtPermission.Multiline = True
        Me.TxtPermission.Name = "TxtPermission"
        Me.TxtPermission.ReadOnly = True
        Me.TxtPermission.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtPermission.Size = New System.Drawing.Size(489, 274)
        Me.TxtPermission.TabIndex = 0
        Me.TxtPermission.TabStop = False
        Me.TxtPermission.Text = resources.GetString("TxtPermission.Text")
        '
        'RadioAgree
        '
        Me.RadioAgree.AutoSize = True
        Me.RadioAgree.Location = New System.Drawing.Point(12, 12)
        Me.RadioAgree.Name = "RadioAgree"
        Me.RadioAgree.Size = New System.Drawing.Size(66, 16)
        Me.RadioAgree.TabIndex = 1
        Me.RadioAgree.TabStop = True
        Me.RadioAgree.Text = "同意する"
        Me.RadioAgree.UseVisualStyleBackColor = True
        '
        'RadioNotAgree
        '
        Me.RadioNotAgree.AutoSize = True
        Me.RadioNotAgree.Location = New System.Drawing.Point(12, 34)
        Me.RadioNotAgree.Name = "RadioNotAgree"
        Me.RadioNotAgree.Size = New System.Drawing.Size(76, 16)
        Me.RadioNotAgree.TabIndex = 2
        Me.RadioNotAgree.TabStop = True
        Me.RadioNotAgree.Text = "同意しない"
        Me.RadioNotAgree.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(128, 22)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.BtnCancel.TabIndex = 3
        Me.BtnCancel.Text = "キャンセル"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnOk
        '
        Me.BtnOk.Location = New System.Drawing.Point(209, 22)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(75, 23)
        Me.BtnOk.TabIndex = 4
        Me.BtnOk.Text = "実行"
        Me.BtnOk.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.RadioNotAgree)
        Me.Panel1.Controls.Add(Me.RadioAgree)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 274)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(489, 67)
        Me.Panel1.TabIndex = 5
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.BtnOk)
        Me.Panel2.Controls.Add(Me.BtnCancel)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(193, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(296, 67)
        Me.Panel2.TabIndex = 0
        '
        'frmPermission
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(489, 341)
        Me.Controls.Add(Me.TxtPermission)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPermission"
        Me.Text = "使用許諾"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtPermission As System.Windows.Forms.TextBox
    Friend WithEvents RadioAgree As System.Windows.Forms.RadioButton
    Friend WithEvents RadioNotAgree As System.Windows.Forms.RadioButton
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
End Class
