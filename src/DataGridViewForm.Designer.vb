<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataGridViewForm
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DataGridViewForm))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.MnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuDeleteAll = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuSetting = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuDeviceSelect = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuManual = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuInquiry = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuInputSerial = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuProfessional = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuEnterprise = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.DgvARPList = New System.Windows.Forms.DataGridView
        Me.ColMAC = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColIpAddress = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColHostName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColLastWatchTime = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColFirstWatchTime = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColUserName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColTelNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColMailAddress = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColAllowFlg = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.WatchTimer = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip.SuspendLayout()
        CType(Me.DgvARPList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuFile, Me.MnuSetting, Me.MnuHelp})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(884, 24)
        Me.MenuStrip.TabIndex = 0
        '
        'MnuFile
        '
        Me.MnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuDelete, Me.MnuDeleteAll, Me.MnuExit})
        Me.MnuFile.Name = "MnuFile"
        Me.MnuFile.Text = "ファイル"
        '
        'MnuDelete
        '
        Me.MnuDelete.Name = "MnuDelete"
        Me.MnuDelete.Text = "削除"
        '
        'MnuDeleteAll
        '
        Me.MnuDeleteAll.Name = "MnuDeleteAll"
        Me.MnuDeleteAll.Text = "すべて削除"
        '
        'MnuExit
        '
        Me.MnuExit.Name = "MnuExit"
        Me.MnuExit.Text = "終了"
        '
        'MnuSetting
        '
        Me.MnuSetting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuDeviceSelect})
        Me.MnuSetting.Name = "MnuSetting"
        Me.MnuSetting.Text = "設定"
        '
        'MnuDeviceSelect
        '
        Me.MnuDeviceSelect.Name = "MnuDeviceSelect"
        Me.MnuDeviceSelect.Text = "デバイスの選択"
        '
        'MnuHelp
        '
        Me.MnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuManual, Me.MnuInquiry, Me.MnuInputSerial, Me.MnuProfessional, Me.MnuEnterprise, Me.MnuAbout})
        Me.MnuHelp.Name = "MnuHelp"
        Me.MnuHelp.Text = "ヘルプ"
        '
        'MnuManual
        '
        Me.MnuManual.Name = "MnuManual"
        Me.MnuManual.Text = "操作方法"
        '
        'MnuInquiry
        '
        Me.MnuInquiry.Name = "MnuInquiry"
        Me.MnuInquiry.Text = "お問い合わせ"
        '
        'MnuInputSerial
        '
        Me.MnuInputSerial.Name = "MnuInputSerial"
        Me.MnuInputSerial.Text = "シリアル番号の入力"
        '
        'MnuProfessional
        '
        Me.MnuProfessional.Name = "MnuProfessional"
        Me.MnuProfessional.Text = "Professionalライセンス"
        '
        'MnuEnterprise
        '
        Me.MnuEnterprise.Name = "MnuEnterprise"
        Me.MnuEnterprise.Text = "Enterpriseライセンス"
        '
        'MnuAbout
        '
        Me.MnuAbout.Name = "MnuAbout"
        Me.MnuAbout.Text = "イントラ番人について"
        '
        'DgvARPList
        '
        Me.DgvARPList.AllowUserToAddRows = False
        Me.DgvARPList.AllowUserToDeleteRows = False
        Me.DgvARPList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColMAC, Me.ColIpAddress, Me.ColHostName, Me.ColLastWatchTime, Me.ColFirstWatchTime, Me.ColUserName, Me.ColTelNo, Me.ColMailAddress, Me.ColAllowFlg})
        Me.DgvARPList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvARPList.Location = New System.Drawing.Point(0, 24)
        Me.DgvARPList.Name = "DgvARPList"
        Me.DgvARPList.RowHeadersWidth = 24
        Me.DgvARPList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvARPList.Size = New System.Drawing.Size(884, 338)
        Me.DgvARPList.TabIndex = 1
        '
        'ColMAC
        '
        Me.ColMAC.HeaderText = "MAC"
        Me.ColMAC.Name = "ColMAC"
        Me.ColMAC.ReadOnly = True
        Me.ColMAC.Width = 110
        '
        'ColIpAddress
        '
        Me.ColIpAddress.HeaderText = "IP"
        Me.ColIpAddress.Name = "ColIpAddress"
        Me.ColIpAddress.ReadOnly = True
        Me.ColIpAddress.Width = 90
        '
        'ColHostName
        '
        Me.ColHostName.HeaderText = "ホスト名"
        Me.ColHostName.Name = "ColHostName"
        '
        'ColLastWatchTime
        '
        Me.ColLastWatchTime.HeaderText = "最終検知時刻"
        Me.ColLastWatchTime.Name = "ColLastWatchTime"
        Me.ColLastWatchTime.ReadOnly = True
        Me.ColLastWatchTime.Width = 120
        '
        'ColFirstWatchTime
        '
        Me.ColFirstWatchTime.HeaderText = "新規検知時刻"
        Me.ColFirstWatchTime.Name = "ColFirstWatchTime"
        Me.ColFirstWatchTime.ReadOnly = True
        Me.ColFirstWatchTime.Width = 120
        '
        'ColUserName
        '
        Me.ColUserName.HeaderText = "氏名"
        Me.ColUserName.Name = "ColUserName"
        Me.ColUserName.Width = 80
        '
        'ColTelNo
        '
        Me.ColTelNo.HeaderText = "電話番号"
        Me.ColTelNo.Name = "ColTelNo"
        Me.ColTelNo.Width = 80
        '
        'ColMailAddress
        '
        Me.ColMailAddress.HeaderText = "メールアドレス"
        Me.ColMailAddress.Name = "ColMailAddress"
        '
        'ColAllowFlg
        '
        Me.ColAllowFlg.HeaderText = "接続許可"
        Me.ColAllowFlg.Name = "ColAllowFlg"
        Me.ColAllowFlg.ReadOnly = True
        Me.ColAllowFlg.Width = 70
        '
        'NotifyIcon
        '
        Me.NotifyIcon.BalloonTipText = "新しいパソコンを検知しました。"
        Me.NotifyIcon.BalloonTipTitle = "イントラ番人"
        Me.NotifyIcon.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.NotifyIcon.Text = "イントラ番人"
        Me.NotifyIcon.Visible = True
        '
        'WatchTimer
        '
        Me.WatchTimer.Interval = 60000
        '
        'DataGridViewForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 362)
        Me.Controls.Add(Me.DgvARPList)
        Me.Controls.Add(Me.MenuStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "DataGridViewForm"
        Me.Text = "イントラ番人"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        CType(Me.DgvARPList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents MnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuDeleteAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuDeviceSelect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuManual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuInquiry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuInputSerial As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuProfessional As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuEnterprise As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DgvARPList As System.Windows.Forms.DataGridView
    Friend WithEvents ColMAC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColIpAddress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColHostName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColLastWatchTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFirstWatchTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColUserName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTelNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColMailAddress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColAllowFlg As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents WatchTimer As System.Windows.Forms.Timer
End Class
