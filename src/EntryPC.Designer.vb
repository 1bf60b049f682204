<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EntryPC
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

    Friend WithEvents lblLastWatch As System.Windows.Forms.Label
    Friend WithEvents TxtLastWatchTime As System.Windows.Forms.Label
    Friend WithEvents TxtMAC As System.Windows.Forms.Label
    Friend WithEvents LblMAC As System.Windows.Forms.Label
    Friend WithEvents LblIpAddress As System.Windows.Forms.Label
    Friend WithEvents LblUserName As System.Windows.Forms.Label
    Friend WithEvents LblMailAddress As System.Windows.Forms.Label
    Friend WithEvents LblTelNo As System.Windows.Forms.Label
    Friend WithEvents LblAllow As System.Windows.Forms.Label
    Friend WithEvents TxtUserName As System.Windows.Forms.TextBox
    Friend WithEvents TxtMailAddress As System.Windows.Forms.TextBox
    Friend WithEvents TxtTelNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtIpAddress As System.Windows.Forms.Label
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents TxtAllowFlg_1 As System.Windows.Forms.RadioButton
    Friend WithEvents TxtAllowFlg_9 As System.Windows.Forms.RadioButton
    Friend WithEvents TxtAllowFlg_0 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtFirstWatchTime As System.Windows.Forms.Label
    Friend WithEvents TxtHostName As System.Windows.Forms.Label

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EntryPC))
        Me.TxtLastWatchTime = New System.Windows.Forms.Label
        Me.lblLastWatch = New System.Windows.Forms.Label
        Me.LblMAC = New System.Windows.Forms.Label
        Me.TxtMAC = New System.Windows.Forms.Label
        Me.LblIpAddress = New System.Windows.Forms.Label
        Me.TxtIpAddress = New System.Windows.Forms.Label
        Me.LblUserName = New System.Windows.Forms.Label
        Me.LblMailAddress = New System.Windows.Forms.Label
        Me.LblTelNo = New System.Windows.Forms.Label
        Me.LblAllow = New System.Windows.Forms.Label
        Me.TxtUserName = New System.Windows.Forms.TextBox
        Me.TxtMailAddress = New System.Windows.Forms.TextBox
        Me.TxtTelNo = New System.Windows.Forms.TextBox
        Me.BtnOk = New System.Windows.Forms.Button
        Me.BtnCancel = New System.Windows.Forms.Button
        Me.TxtAllowFlg_9 = New System.Windows.Forms.RadioButton
        Me.TxtAllowFlg_1 = New System.Windows.Forms.RadioButton
        Me.TxtAllowFlg_0 = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtHostName = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtFirstWatchTime = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'TxtLastWatchTime
        '
        Me.TxtLastWatchTime.Location = New System.Drawing.Point(121, 88)
        Me.TxtLastWatchTime.Name = "TxtLastWatchTime"
        Me.TxtLastWatchTime.Size = New System.Drawing.Size(295, 16)
        Me.TxtLastWatchTime.TabIndex = 0
        '
        'lblLastWatch
        '
        Me.lblLastWatch.Location = New System.Drawing.Point(9, 88)
        Me.lblLastWatch.Name = "lblLastWatch"
        Me.lblLastWatch.Size = New System.Drawing.Size(100, 16)
        Me.lblLastWatch.TabIndex = 1
        Me.lblLastWatch.Text = "最終検知時刻"
        '
        'LblMAC
        '
        Me.LblMAC.Location = New System.Drawing.Point(9, 9)
        Me.LblMAC.Name = "LblMAC"
        Me.LblMAC.Size = New System.Drawing.Size(100, 16)
        Me.LblMAC.TabIndex = 3
        Me.LblMAC.Text = "MACアドレス"
        '
        'TxtMAC
        '
        Me.TxtMAC.Location = New System.Drawing.Point(121, 9)
        Me.TxtMAC.Name = "TxtMAC"
        Me.TxtMAC.Size = New System.Drawing.Size(295, 16)
        Me.TxtMAC.TabIndex = 2
        '
        'LblIpAddress
        '
        Me.LblIpAddress.Location = New System.Drawing.Point(9, 36)
        Me.LblIpAddress.Name = "LblIpAddress"
        Me.LblIpAddress.Size = New System.Drawing.Size(100, 16)
        Me.LblIpAddress.TabIndex = 5
        Me.LblIpAddress.Text = "ＩＰアドレス"
        '
        'TxtIpAddress
        '
        Me.TxtIpAddress.Location = New System.Drawing.Point(121, 36)
        Me.TxtIpAddress.Name = "TxtIpAddress"
        Me.TxtIpAddress.Size = New System.Drawing.Size(295, 16)
        Me.TxtIpAddress.TabIndex = 4
        '
        'LblUserName
        '
        Me.LblUserName.Location = New System.Drawing.Point(9, 138)
        Me.LblUserName.Name = "LblUserName"
        Me.LblUserName.Size = New System.Drawing.Size(100, 16)
        Me.LblUserName.TabIndex = 7
        Me.LblUserName.Text = "氏名"
        '
        'LblMailAddress
        '
        Me.LblMailAddress.Location = New System.Drawing.Point(9, 165)
        Me.LblMailAddress.Name = "LblMailAddress"
        Me.LblMailAddress.Size = New System.Drawing.Size(100, 16)
        Me.LblMailAddress.TabIndex = 8
        Me.LblMailAddress.Text = "メールアドレス"
        '
        'LblTelNo
        '
        Me.LblTelNo.Location = New System.Drawing.Point(9, 191)
        Me.LblTelNo.Name = "LblTelNo"
        Me.LblTelNo.Size = New System.Drawing.Size(100, 16)
        Me.LblTelNo.TabIndex = 9
        Me.LblTelNo.Text = "電話番号"
        '
        'LblAllow
        '
        Me.LblAllow.Location = New System.Drawing.Point(9, 228)
        Me.LblAllow.Name = "LblAllow"
        Me.LblAllow.Size = New System.Drawing.Size(100, 16)
        Me.LblAllow.TabIndex = 10
        Me.LblAllow.Text = "接続を許可する"
        '
        'TxtUserName
        '
        Me.TxtUserName.Location = New System.Drawing.Point(121, 135)
        Me.TxtUserName.Name = "TxtUserName"
        Me.TxtUserName.Size = New System.Drawing.Size(295, 19)
        Me.TxtUserName.TabIndex = 1
        '
        'TxtMailAddress
        '
        Me.TxtMailAddress.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxtMailAddress.Location = New System.Drawing.Point(121, 165)
        Me.TxtMailAddress.Name = "TxtMailAddress"
        Me.TxtMailAddress.Size = New System.Drawing.Size(295, 19)
        Me.TxtMailAddress.TabIndex = 2
        '
        'TxtTelNo
        '
        Me.TxtTelNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxtTelNo.Location = New System.Drawing.Point(121, 191)
        Me.TxtTelNo.Name = "TxtTelNo"
        Me.TxtTelNo.Size = New System.Drawing.Size(295, 19)
        Me.TxtTelNo.TabIndex = 3
        '
        'BtnOk
        '
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(193, 260)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(104, 32)
        Me.BtnOk.TabIndex = 7
        Me.BtnOk.Text = "適用"
        '
        'BtnCancel
        '
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(312, 260)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(104, 32)
        Me.BtnCancel.TabIndex = 8
        Me.BtnCancel.Text = "キャンセル"
        '
        'TxtAllowFlg_9
        '
        Me.TxtAllowFlg_9.AccessibleDescription = "接続を許可します"
        Me.TxtAllowFlg_9.Location = New System.Drawing.Point(121, 228)
        Me.TxtAllowFlg_9.Name = "TxtAllowFlg_9"
        Me.TxtAllowFlg_9.Size = New System.Drawing.Size(88, 16)
        Me.TxtAllowFlg_9.TabIndex = 4
        Me.TxtAllowFlg_9.Text = "許可する"
        '
        'TxtAllowFlg_1
        '
        Me.TxtAllowFlg_1.Location = New System.Drawing.Point(193, 228)
        Me.TxtAllowFlg_1.Name = "TxtAllowFlg_1"
        Me.TxtAllowFlg_1.Size = New System.Drawing.Size(88, 16)
        Me.TxtAllowFlg_1.TabIndex = 5
        Me.TxtAllowFlg_1.Text = "一時許可"
        '
        'TxtAllowFlg_0
        '
        Me.TxtAllowFlg_0.Location = New System.Drawing.Point(272, 228)
        Me.TxtAllowFlg_0.Name = "TxtAllowFlg_0"
        Me.TxtAllowFlg_0.Size = New System.Drawing.Size(88, 16)
        Me.TxtAllowFlg_0.TabIndex = 6
        Me.TxtAllowFlg_0.Text = "許可しない"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(9, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 16)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "ホスト名"
        '
        'TxtHostName
        '
        Me.TxtHostName.Location = New System.Drawing.Point(121, 62)
        Me.TxtHostName.Name = "TxtHostName"
        Me.TxtHostName.Size = New System.Drawing.Size(295, 16)
        Me.TxtHostName.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(9, 113)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 16)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "新規検知時刻"
        '
        'TxtFirstWatchTime
        '
        Me.TxtFirstWatchTime.Location = New System.Drawing.Point(121, 113)
        Me.TxtFirstWatchTime.Name = "TxtFirstWatchTime"
        Me.TxtFirstWatchTime.Size = New System.Drawing.Size(295, 16)
        Me.TxtFirstWatchTime.TabIndex = 14
        '
        'EntryPC
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(437, 304)
        Me.ControlBox = False
        Me.Controls.Add(Me.TxtAllowFlg_0)
        Me.Controls.Add(Me.TxtFirstWatchTime)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtHostName)
        Me.Controls.Add(Me.TxtAllowFlg_1)
        Me.Controls.Add(Me.TxtAllowFlg_9)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.TxtTelNo)
        Me.Controls.Add(Me.TxtMailAddress)
        Me.Controls.Add(Me.TxtUserName)
        Me.Controls.Add(Me.LblAllow)
        Me.Controls.Add(Me.LblTelNo)
        Me.Controls.Add(Me.LblMailAddress)
        Me.Controls.Add(Me.LblUserName)
        Me.Controls.Add(Me.LblIpAddress)
        Me.Controls.Add(Me.TxtIpAddress)
        Me.Controls.Add(Me.LblMAC)
        Me.Controls.Add(Me.TxtMAC)
        Me.Controls.Add(Me.lblLastWatch)
        Me.Controls.Add(Me.TxtLastWatchTime)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "EntryPC"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "パソコン情報"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
