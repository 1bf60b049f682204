<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHelp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHelp))
        Me.LblIntraBannin = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.LblLicense = New System.Windows.Forms.Label
        Me.LblVersionInt = New System.Windows.Forms.Label
        Me.LblLicenseBool = New System.Windows.Forms.Label
        Me.BtnOk = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.LinkLabel = New System.Windows.Forms.LinkLabel
        Me.LblSerial = New System.Windows.Forms.Label
        Me.LblSerialNo = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblIntraBannin
        '
        Me.LblIntraBannin.AutoSize = True
        Me.LblIntraBannin.Location = New System.Drawing.Point(119, 20)
        Me.LblIntraBannin.Name = "LblIntraBannin"
        Me.LblIntraBannin.Size = New System.Drawing.Size(63, 12)
        Me.LblIntraBannin.TabIndex = 0
        Me.LblIntraBannin.Text = "イントラ番人"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(107, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Version"
        '
        'LblLicense
        '
        Me.LblLicense.AutoSize = True
        Me.LblLicense.Location = New System.Drawing.Point(101, 62)
        Me.LblLicense.Name = "LblLicense"
        Me.LblLicense.Size = New System.Drawing.Size(50, 12)
        Me.LblLicense.TabIndex = 3
        Me.LblLicense.Text = "ライセンス"
        '
        'LblVersionInt
        '
        Me.LblVersionInt.AutoSize = True
        Me.LblVersionInt.Location = New System.Drawing.Point(157, 41)
        Me.LblVersionInt.Name = "LblVersionInt"
        Me.LblVersionInt.Size = New System.Drawing.Size(27, 12)
        Me.LblVersionInt.TabIndex = 4
        Me.LblVersionInt.Text = "0.0.0"
        '
        'LblLicenseBool
        '
        Me.LblLicenseBool.AutoSize = True
        Me.LblLicenseBool.Location = New System.Drawing.Point(157, 62)
        Me.LblLicenseBool.Name = "LblLicenseBool"
        Me.LblLicenseBool.Size = New System.Drawing.Size(23, 12)
        Me.LblLicenseBool.TabIndex = 5
        Me.LblLicenseBool.Text = "あり"
        '
        'BtnOk
        '
        Me.BtnOk.Location = New System.Drawing.Point(227, 12)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(70, 22)
        Me.BtnOk.TabIndex = 7
        Me.BtnOk.Text = "OK"
        Me.BtnOk.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(77, 105)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(143, 12)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "サンプル開発"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.bannin_32
        Me.PictureBox1.Location = New System.Drawing.Point(24, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'LinkLabel
        '
        Me.LinkLabel.AutoSize = True
        Me.LinkLabel.Location = New System.Drawing.Point(107, 147)
        Me.LinkLabel.Name = "LinkLabel"
        Me.LinkLabel.Size = New System.Drawing.Size(88, 12)
        Me.LinkLabel.TabIndex = 11
        Me.LinkLabel.TabStop = True
        Me.LinkLabel.Text = "イントラ番人のHP"
        '
        'LblSerial
        '
        Me.LblSerial.AutoSize = True
        Me.LblSerial.Location = New System.Drawing.Point(86, 83)
        Me.LblSerial.Name = "LblSerial"
        Me.LblSerial.Size = New System.Drawing.Size(65, 12)
        Me.LblSerial.TabIndex = 12
        Me.LblSerial.Text = "シリアル番号"
        '
        'LblSerialNo
        '
        Me.LblSerialNo.AutoSize = True
        Me.LblSerialNo.Location = New System.Drawing.Point(157, 83)
        Me.LblSerialNo.Name = "LblSerialNo"
        Me.LblSerialNo.Size = New System.Drawing.Size(107, 12)
        Me.LblSerialNo.TabIndex = 13
        Me.LblSerialNo.Text = "0000.0000.0000.0000"
        '
        'frmHelp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(309, 193)
        Me.Controls.Add(Me.LblSerialNo)
        Me.Controls.Add(Me.LblSerial)
        Me.Controls.Add(Me.LinkLabel)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.LblLicenseBool)
        Me.Controls.Add(Me.LblVersionInt)
        Me.Controls.Add(Me.LblLicense)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LblIntraBannin)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmHelp"
        Me.Text = "イントラ番人について"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblIntraBannin As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblLicense As System.Windows.Forms.Label
    Friend WithEvents LblVersionInt As System.Windows.Forms.Label
    Friend WithEvents LblLicenseBool As System.Windows.Forms.Label
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents LblSerial As System.Windows.Forms.Label
    Friend WithEvents LblSerialNo As System.Windows.Forms.Label
End Class
