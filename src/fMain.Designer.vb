<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMain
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMain))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblIsRSSRunning = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblIsMSLogin = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblIsMSRunning = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnClearPass = New System.Windows.Forms.Button()
        Me.lckPasswd = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lckUserID = New System.Windows.Forms.Button()
        Me.txtPasswd = New System.Windows.Forms.TextBox()
        Me.txtUserID = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblVer = New System.Windows.Forms.Label()
        Me.lnkSite = New System.Windows.Forms.LinkLabel()
        Me.lnkRegi = New System.Windows.Forms.LinkLabel()
        Me.btnRegist = New System.Windows.Forms.Button()
        Me.lblRegistStatus = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkAutoStart = New System.Windows.Forms.CheckBox()
        Me.chkMaximize = New System.Windows.Forms.CheckBox()
        Me.chkTrayIn = New System.Windows.Forms.CheckBox()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.grpRun = New System.Windows.Forms.GroupBox()
        Me.chkRun = New System.Windows.Forms.CheckBox()
        Me.dteRunTime = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnOpenFileDialog = New System.Windows.Forms.Button()
        Me.txtRunExe = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.grpRun.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblIsRSSRunning)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.lblIsMSLogin)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.lblIsMSRunning)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 6, 3, 3)
        Me.GroupBox1.Size = New System.Drawing.Size(171, 96)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "状態取得"
        '
        'lblIsRSSRunning
        '
        Me.lblIsRSSRunning.AutoSize = True
        Me.lblIsRSSRunning.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIsRSSRunning.Location = New System.Drawing.Point(87, 39)
        Me.lblIsRSSRunning.Margin = New System.Windows.Forms.Padding(3)
        Me.lblIsRSSRunning.Name = "lblIsRSSRunning"
        Me.lblIsRSSRunning.Size = New System.Drawing.Size(33, 12)
        Me.lblIsRSSRunning.TabIndex = 5
        Me.lblIsRSSRunning.Text = "False"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(6, 39)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "RSS起動判定"
        '
        'lblIsMSLogin
        '
        Me.lblIsMSLogin.AutoSize = True
        Me.lblIsMSLogin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIsMSLogin.Location = New System.Drawing.Point(87, 57)
        Me.lblIsMSLogin.Margin = New System.Windows.Forms.Padding(3)
        Me.lblIsMSLogin.Name = "lblIsMSLogin"
        Me.lblIsMSLogin.Size = New System.Drawing.Size(37, 12)
        Me.lblIsMSLogin.TabIndex = 3
        Me.lblIsMSLogin.Text = "False "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(6, 57)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "ログイン判定"
        '
        'lblIsMSRunning
        '
        Me.lblIsMSRunning.AutoSize = True
        Me.lblIsMSRunning.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIsMSRunning.Location = New System.Drawing.Point(87, 21)
        Me.lblIsMSRunning.Margin = New System.Windows.Forms.Padding(3)
        Me.lblIsMSRunning.Name = "lblIsMSRunning"
        Me.lblIsMSRunning.Size = New System.Drawing.Size(33, 12)
        Me.lblIsMSRunning.TabIndex = 1
        Me.lblIsMSRunning.Text = "False"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 21)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "MS起動判定"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnClearPass)
        Me.GroupBox2.Controls.Add(Me.lckPasswd)
        Me.GroupBox2.Controls.Add(Me.lckUserID)
        Me.GroupBox2.Controls.Add(Me.txtPasswd)
        Me.GroupBox2.Controls.Add(Me.txtUserID)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(189, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(3, 6, 3, 3)
        Me.GroupBox2.Size = New System.Drawing.Size(200, 96)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ログイン"
        '
        'btnClearPass
        '
        Me.btnClearPass.Location = New System.Drawing.Point(64, 65)
        Me.btnClearPass.Name = "btnClearPass"
        Me.btnClearPass.Size = New System.Drawing.Size(68, 23)
        Me.btnClearPass.TabIndex = 5
        Me.btnClearPass.TabStop = False
        Me.btnClearPass.Text = "設定消去"
        Me.ToolTip1.SetToolTip(Me.btnClearPass, "安全のためログインID、パスワードの設定を消去し、MSDEMOに戻します。")
        Me.btnClearPass.UseVisualStyleBackColor = True
        '
        'lckPasswd
        '
        Me.lckPasswd.ImageKey = "(なし)"
        Me.lckPasswd.ImageList = Me.ImageList1
        Me.lckPasswd.Location = New System.Drawing.Point(164, 39)
        Me.lckPasswd.Margin = New System.Windows.Forms.Padding(0)
        Me.lckPasswd.Name = "lckPasswd"
        Me.lckPasswd.Size = New System.Drawing.Size(24, 24)
        Me.lckPasswd.TabIndex = 8
        Me.lckPasswd.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "LockOff.png")
        Me.ImageList1.Images.SetKeyName(1, "LockOn.png")
        '
        'lckUserID
        '
        Me.lckUserID.ImageKey = "(なし)"
        Me.lckUserID.ImageList = Me.ImageList1
        Me.lckUserID.Location = New System.Drawing.Point(164, 13)
        Me.lckUserID.Margin = New System.Windows.Forms.Padding(0)
        Me.lckUserID.Name = "lckUserID"
        Me.lckUserID.Size = New System.Drawing.Size(24, 24)
        Me.lckUserID.TabIndex = 7
        Me.lckUserID.UseVisualStyleBackColor = True
        '
        'txtPasswd
        '
        Me.txtPasswd.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPasswd.Location = New System.Drawing.Point(64, 40)
        Me.txtPasswd.Margin = New System.Windows.Forms.Padding(0)
        Me.txtPasswd.Name = "txtPasswd"
        Me.txtPasswd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPasswd.Size = New System.Drawing.Size(100, 22)
        Me.txtPasswd.TabIndex = 6
        Me.txtPasswd.Text = "MSDEMO"
        '
        'txtUserID
        '
        Me.txtUserID.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtUserID.Location = New System.Drawing.Point(64, 15)
        Me.txtUserID.Margin = New System.Windows.Forms.Padding(0)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(100, 22)
        Me.txtUserID.TabIndex = 5
        Me.txtUserID.Text = "MSDEMO"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(6, 46)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 12)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "パスワード"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(6, 21)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 12)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "ログインID"
        '
        'btnStart
        '
        Me.btnStart.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnStart.Location = New System.Drawing.Point(395, 25)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(93, 49)
        Me.btnStart.TabIndex = 2
        Me.btnStart.Text = "開始"
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.lblVer)
        Me.GroupBox3.Controls.Add(Me.lnkSite)
        Me.GroupBox3.Controls.Add(Me.lnkRegi)
        Me.GroupBox3.Controls.Add(Me.btnRegist)
        Me.GroupBox3.Controls.Add(Me.lblRegistStatus)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox3.Location = New System.Drawing.Point(12, 192)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(377, 64)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "送金"
        '
        'lblVer
        '
        Me.lblVer.AutoSize = True
        Me.lblVer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVer.Location = New System.Drawing.Point(6, 18)
        Me.lblVer.Margin = New System.Windows.Forms.Padding(3)
        Me.lblVer.Name = "lblVer"
        Me.lblVer.Size = New System.Drawing.Size(87, 12)
        Me.lblVer.TabIndex = 8
        Me.lblVer.Text = "MSRSS Ver.0.00"
        '
        'lnkSite
        '
        Me.lnkSite.AutoSize = True
        Me.lnkSite.Location = New System.Drawing.Point(6, 39)
        Me.lnkSite.Name = "lnkSite"
        Me.lnkSite.Size = New System.Drawing.Size(205, 12)
        Me.lnkSite.TabIndex = 7
        Me.lnkSite.TabStop = True
        Me.lnkSite.Text = "http://tools-site.example/blog/msrss.html"
        '
        'lnkRegi
        '
        Me.lnkRegi.AutoSize = True
        Me.lnkRegi.Location = New System.Drawing.Point(239, 39)
        Me.lnkRegi.Name = "lnkRegi"
        Me.lnkRegi.Size = New System.Drawing.Size(86, 12)
        Me.lnkRegi.TabIndex = 6
        Me.lnkRegi.TabStop = True
        Me.lnkRegi.Text = "送金ページを開く"
        '
        'btnRegist
        '
        Me.btnRegist.Location = New System.Drawing.Point(328, 34)
        Me.btnRegist.Name = "btnRegist"
        Me.btnRegist.Size = New System.Drawing.Size(37, 23)
        Me.btnRegist.TabIndex = 4
        Me.btnRegist.Text = "登録"
        Me.btnRegist.UseVisualStyleBackColor = True
        '
        'lblRegistStatus
        '
        Me.lblRegistStatus.AutoSize = True
        Me.lblRegistStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRegistStatus.Location = New System.Drawing.Point(99, 18)
        Me.lblRegistStatus.Margin = New System.Windows.Forms.Padding(3)
        Me.lblRegistStatus.Name = "lblRegistStatus"
        Me.lblRegistStatus.Size = New System.Drawing.Size(29, 12)
        Me.lblRegistStatus.TabIndex = 3
        Me.lblRegistStatus.Text = "状態"
        '
        'chkAutoStart
        '
        Me.chkAutoStart.AutoSize = True
        Me.chkAutoStart.Location = New System.Drawing.Point(395, 80)
        Me.chkAutoStart.Name = "chkAutoStart"
        Me.chkAutoStart.Size = New System.Drawing.Size(93, 16)
        Me.chkAutoStart.TabIndex = 3
        Me.chkAutoStart.Text = "起動時に開始"
        Me.chkAutoStart.UseVisualStyleBackColor = True
        '
        'chkMaximize
        '
        Me.chkMaximize.AutoSize = True
        Me.chkMaximize.Location = New System.Drawing.Point(395, 102)
        Me.chkMaximize.Name = "chkMaximize"
        Me.chkMaximize.Size = New System.Drawing.Size(79, 16)
        Me.chkMaximize.TabIndex = 5
        Me.chkMaximize.Text = "最大化する"
        Me.chkMaximize.UseVisualStyleBackColor = True
        '
        'chkTrayIn
        '
        Me.chkTrayIn.AutoSize = True
        Me.chkTrayIn.Location = New System.Drawing.Point(395, 124)
        Me.chkTrayIn.Name = "chkTrayIn"
        Me.chkTrayIn.Size = New System.Drawing.Size(108, 16)
        Me.chkTrayIn.TabIndex = 6
        Me.chkTrayIn.Text = "タスクトレイに常駐"
        Me.chkTrayIn.UseVisualStyleBackColor = True
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipText = "MSRSS"
        Me.NotifyIcon1.BalloonTipTitle = "TITLE"
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "NotifyIcon1"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.終了ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(101, 26)
        '
        '終了ToolStripMenuItem
        '
        Me.終了ToolStripMenuItem.Name = "終了ToolStripMenuItem"
        Me.終了ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.終了ToolStripMenuItem.Text = "終了"
        '
        'grpRun
        '
        Me.grpRun.Controls.Add(Me.chkRun)
        Me.grpRun.Controls.Add(Me.dteRunTime)
        Me.grpRun.Controls.Add(Me.Label6)
        Me.grpRun.Controls.Add(Me.btnOpenFileDialog)
        Me.grpRun.Controls.Add(Me.txtRunExe)
        Me.grpRun.Location = New System.Drawing.Point(12, 114)
        Me.grpRun.Name = "grpRun"
        Me.grpRun.Padding = New System.Windows.Forms.Padding(3, 6, 3, 3)
        Me.grpRun.Size = New System.Drawing.Size(377, 71)
        Me.grpRun.TabIndex = 7
        Me.grpRun.TabStop = False
        Me.grpRun.Text = "ランチャー機能"
        '
        'chkRun
        '
        Me.chkRun.AutoSize = True
        Me.chkRun.Location = New System.Drawing.Point(8, 21)
        Me.chkRun.Name = "chkRun"
        Me.chkRun.Size = New System.Drawing.Size(124, 16)
        Me.chkRun.TabIndex = 12
        Me.chkRun.Text = "指定時刻に起動する"
        Me.chkRun.UseVisualStyleBackColor = True
        '
        'dteRunTime
        '
        Me.dteRunTime.CustomFormat = "HH:mm"
        Me.dteRunTime.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dteRunTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dteRunTime.Location = New System.Drawing.Point(214, 15)
        Me.dteRunTime.Name = "dteRunTime"
        Me.dteRunTime.ShowUpDown = True
        Me.dteRunTime.Size = New System.Drawing.Size(68, 22)
        Me.dteRunTime.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(155, 21)
        Me.Label6.Margin = New System.Windows.Forms.Padding(6, 3, 3, 3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "起動時刻"
        '
        'btnOpenFileDialog
        '
        Me.btnOpenFileDialog.ImageKey = "(なし)"
        Me.btnOpenFileDialog.ImageList = Me.ImageList1
        Me.btnOpenFileDialog.Location = New System.Drawing.Point(285, 37)
        Me.btnOpenFileDialog.Margin = New System.Windows.Forms.Padding(0)
        Me.btnOpenFileDialog.Name = "btnOpenFileDialog"
        Me.btnOpenFileDialog.Size = New System.Drawing.Size(24, 24)
        Me.btnOpenFileDialog.TabIndex = 9
        Me.btnOpenFileDialog.Text = ".."
        Me.btnOpenFileDialog.UseVisualStyleBackColor = True
        '
        'txtRunExe
        '
        Me.txtRunExe.Location = New System.Drawing.Point(26, 40)
        Me.txtRunExe.Name = "txtRunExe"
        Me.txtRunExe.Size = New System.Drawing.Size(256, 19)
        Me.txtRunExe.TabIndex = 8
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'fMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(508, 268)
        Me.Controls.Add(Me.grpRun)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.chkMaximize)
        Me.Controls.Add(Me.chkTrayIn)
        Me.Controls.Add(Me.chkAutoStart)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "fMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MSRSS - 楽天マーケットスピード＆ＲＳＳ自動起動ツール"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.grpRun.ResumeLayout(False)
        Me.grpRun.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblIsMSRunning As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblIsMSLogin As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblIsRSSRunning As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblRegistStatus As System.Windows.Forms.Label
    Friend WithEvents btnRegist As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtPasswd As System.Windows.Forms.TextBox
    Friend WithEvents txtUserID As System.Windows.Forms.TextBox
    Friend WithEvents lckPasswd As System.Windows.Forms.Button
    Friend WithEvents lckUserID As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents chkAutoStart As System.Windows.Forms.CheckBox
    Friend WithEvents btnClearPass As System.Windows.Forms.Button
    Friend WithEvents chkMaximize As System.Windows.Forms.CheckBox
    Friend WithEvents chkTrayIn As System.Windows.Forms.CheckBox
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 終了ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lnkRegi As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkSite As System.Windows.Forms.LinkLabel
    Friend WithEvents lblVer As System.Windows.Forms.Label
    Friend WithEvents grpRun As System.Windows.Forms.GroupBox
    Friend WithEvents btnOpenFileDialog As System.Windows.Forms.Button
    Friend WithEvents txtRunExe As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dteRunTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkRun As System.Windows.Forms.CheckBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

End Class
