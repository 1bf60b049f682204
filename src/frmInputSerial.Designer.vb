<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInputSerial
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
        Me.LblInput = New System.Windows.Forms.Label
        Me.LblLicense = New System.Windows.Forms.Label
        Me.TxtNowNum = New System.Windows.Forms.TextBox
        Me.LblNowNum = New System.Windows.Forms.Label
        Me.LblNowLicense = New System.Windows.Forms.Label
        Me.TxtInputNum = New System.Windows.Forms.TextBox
        Me.BtnOk = New System.Windows.Forms.Button
        Me.BtnClose = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.BtnGetSerial = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LblInput
        '
        Me.LblInput.AutoSize = True
        Me.LblInput.Location = New System.Drawing.Point(12, 93)
        Me.LblInput.Name = "LblInput"
        Me.LblInput.Size = New System.Drawing.Size(99, 12)
        Me.LblInput.TabIndex = 0
        Me.LblInput.Text = "シリアル番号の入力"
        '
        'LblLicense
        '
        Me.LblLicense.AutoSize = True
        Me.LblLicense.Location = New System.Drawing.Point(12, 24)
        Me.LblLicense.Name = "LblLicense"
        Me.LblLicense.Size = New System.Drawing.Size(84, 12)
        Me.LblLicense.TabIndex = 1
        Me.LblLicense.Text = "現在のライセンス"
        '
        'TxtNowNum
        '
        Me.TxtNowNum.BackColor = System.Drawing.SystemColors.Window
        Me.TxtNowNum.Location = New System.Drawing.Point(117, 42)
        Me.TxtNowNum.Name = "TxtNowNum"
        Me.TxtNowNum.ReadOnly = True
        Me.TxtNowNum.Size = New System.Drawing.Size(158, 19)
        Me.TxtNowNum.TabIndex = 2
        '
        'LblNowNum
        '
        Me.LblNowNum.AutoSize = True
        Me.LblNowNum.Location = New System.Drawing.Point(12, 45)
        Me.LblNowNum.Name = "LblNowNum"
        Me.LblNowNum.Size = New System.Drawing.Size(99, 12)
        Me.LblNowNum.TabIndex = 3
        Me.LblNowNum.Text = "現在のシリアル番号"
        '
        'LblNowLicense
        '
        Me.LblNowLicense.AutoSize = True
        Me.LblNowLicense.Location = New System.Drawing.Point(115, 24)
        Me.LblNowLicense.Name = "LblNowLicense"
        Me.LblNowLicense.Size = New System.Drawing.Size(48, 12)
        Me.LblNowLicense.TabIndex = 4
        Me.LblNowLicense.Text = "Personal"
        '
        'TxtInputNum
        '
        Me.TxtInputNum.Location = New System.Drawing.Point(47, 119)
        Me.TxtInputNum.Name = "TxtInputNum"
        Me.TxtInputNum.Size = New System.Drawing.Size(139, 19)
        Me.TxtInputNum.TabIndex = 1
        '
        'BtnOk
        '
        Me.BtnOk.Location = New System.Drawing.Point(192, 117)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(52, 23)
        Me.BtnOk.TabIndex = 6
        Me.BtnOk.Text = "登録"
        Me.BtnOk.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(225, 418)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(75, 23)
        Me.BtnClose.TabIndex = 7
        Me.BtnClose.Text = "閉じる"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 175)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(235, 168)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "ライセンスの機能については以下の内容になります" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Professionalライセンスの機能" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　・不正接続端末検知のメール送信機能" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　・端末情報の読み込み機能" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　・PCの起動機能" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Enterpriseライセンスの機能" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　・不正接続端末検知のメール送信機能" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　・端末情報の読み込み機能" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　・PCの起動機能" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　・不正接続切断処理機能" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "※機能の詳細についてはマニュアル参照"
        '
        'BtnGetSerial
        '
        Me.BtnGetSerial.Location = New System.Drawing.Point(80, 356)
        Me.BtnGetSerial.Name = "BtnGetSerial"
        Me.BtnGetSerial.Size = New System.Drawing.Size(132, 23)
        Me.BtnGetSerial.TabIndex = 9
        Me.BtnGetSerial.Text = "シリアル番号の取得"
        Me.BtnGetSerial.UseVisualStyleBackColor = True
        '
        'frmInputSerial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(312, 453)
        Me.Controls.Add(Me.BtnGetSerial)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.TxtInputNum)
        Me.Controls.Add(Me.LblNowLicense)
        Me.Controls.Add(Me.LblNowNum)
        Me.Controls.Add(Me.TxtNowNum)
        Me.Controls.Add(Me.LblLicense)
        Me.Controls.Add(Me.LblInput)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmInputSerial"
        Me.Text = "シリアル番号の入力"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblInput As System.Windows.Forms.Label
    Friend WithEvents LblLicense As System.Windows.Forms.Label
    Friend WithEvents TxtNowNum As System.Windows.Forms.TextBox
    Friend WithEvents LblNowNum As System.Windows.Forms.Label
    Friend WithEvents LblNowLicense As System.Windows.Forms.Label
    Friend WithEvents TxtInputNum As System.Windows.Forms.TextBox
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnGetSerial As System.Windows.Forms.Button
End Class
