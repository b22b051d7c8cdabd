' Drives the main window around an MSRSS instance. Credentials and options load from user settings
' at startup and are pushed into msrssTool, and each later change is written back with
' My.Settings.Save. A half-second timer polls msrssTool's status into labels, while Timer1
' launches a chosen program when the clock's HH:mm matches the configured time. Registration state
' from Regist gates the auto-start, tray and scheduled-run options, and DispRegistStatus
' re-applies it after stopping or registering. Stored credentials use per-user DPAPI, with a
' legacy decoder for older values.
Imports System.Security.Cryptography
Imports System.Text
Imports Microsoft.Win32

Public Class fMain
    ''' <summary>
    ''' Its Interval is set to 500 in fMain_Shown, so Check runs twice a second.
    ''' </summary>
    Private WithEvents tim1sec As New Timer
    Private WithEvents msrssTool As New MSRSS

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Regist.AppID = "MSRSS100"
        Regist.Title = "MSRSS"

        ' Upgrade copies values from the previous version's settings, and saving the flag as True
        ' means this runs only while IsUpgrade still reads False.
        If My.Settings.IsUpgrade = False Then
            My.Settings.Upgrade()
            My.Settings.IsUpgrade = True
            My.Settings.Save()
        End If

        ' Assigning Text fires TextChanged, which pushes the decrypted value into msrssTool. An
        ' empty setting leaves whatever text the box already holds.
        If My.Settings.UserID <> "" Then txtUserID.Text = Decrypt(My.Settings.UserID)
        If My.Settings.Passwd <> "" Then txtPasswd.Text = Decrypt(My.Settings.Passwd)
        ' Locking re-encrypts and saves the current text, so a value read through DecryptLegacy is
        ' stored back in DPAPI form from then on.
        UserIDLockOn()
        PasswdLockOn()

        If Regist.IsRegisted = True Then
            chkAutoStart.Checked = My.Settings.AutoStart
            chkTrayIn.Checked = My.Settings.TrayIn
        Else
            chkAutoStart.Checked = False
            chkTrayIn.Checked = False
        End If

        chkMaximize.Checked = My.Settings.Maximize

        dteRunTime.Text = My.Settings.RunTime
        txtRunExe.Text = My.Settings.RunExe
        dteRunTime.Enabled = chkRun.Checked
        txtRunExe.Enabled = chkRun.Checked
        ' Setting Checked raises chkRun_CheckedChanged only when the value actually changes, and
        ' that handler re-syncs both controls, Timer1 and the saved Run flag.
        chkRun.Checked = My.Settings.Run
        Timer1.Enabled = chkRun.Checked

        Dim Ver As Version = System.Reflection.Assembly.GetEntryAssembly().GetName().Version
        ' Minor and Build are joined with no dot, so version 1.2.3 shows as "MSRSS Ver.1.23".
        lblVer.Text = "MSRSS Ver." & Ver.Major & "." & Ver.Minor & Ver.Build

        ToolTip1.SetToolTip(btnRegist, "送金後はユーザID,パスワードが保存できるようになります。")

        DispRegistStatus()
        ' Fills the status labels at once instead of waiting for the first tim1sec tick.
        Check()
    End Sub

    Private Sub fMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        tim1sec.Interval = 500
        tim1sec.Start()
        btnStart.Focus()

        ' Auto-start and tray-in apply only to registered users. They run in Shown, after the
        ' window exists, so TrayIn has a visible form to hide.
        If Regist.IsRegisted = True Then
            If chkAutoStart.Checked = True Then MSRSSStart()
            If chkTrayIn.Checked = True Then TrayIn()
        End If
    End Sub

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Cancel on the confirmation keeps the form open, and OK lets FormClosed run.
        If MsgBox("終了します。", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then e.Cancel = True
    End Sub

    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Hiding the tray icon before End keeps it from lingering in the notification area after
        ' the process exits.
        NotifyIcon1.Visible = False
        End
    End Sub

    Private Sub tim1sec_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tim1sec.Tick
        Check()
    End Sub

    Private Sub Check()
        ' Each label shows its text only while the matching msrssTool flag is True and is blanked
        ' otherwise.
        lblIsMSRunning.Text = IIf(msrssTool.IsMSRunning = True, "起動中", "")
        lblIsRSSRunning.Text = IIf(msrssTool.IsRSSRunning = True, "起動中", "")
        lblIsMSLogin.Text = IIf(msrssTool.IsMSLogin = True, "ログイン", "")
    End Sub

    Private Sub txtUserID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserID.TextChanged
        ' Every edit is forwarded to msrssTool even while unlocked. The saved setting changes only
        ' in UserIDLockOn.
        msrssTool.RakutenUserID = txtUserID.Text
    End Sub

    Private Sub txtUserID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUserID.KeyDown
        If e.KeyCode = Keys.Enter Then
            UserIDLockOn()
        End If
    End Sub

    Private Sub lckUserID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lckUserID.Click
        ' Unlocking only makes the box editable. Locking goes through UserIDLockOn, which also
        ' persists the value.
        If txtUserID.ReadOnly = True Then
            txtUserID.ReadOnly = False
            lckUserID.ImageKey = "LockOff.png"
            ToolTip1.SetToolTip(lckUserID, "ログインIDをロック")
        Else
            UserIDLockOn()
        End If
    End Sub

    Private Sub UserIDLockOn()
        ' Even an empty ID is encrypted to a non-empty Base64 string, so Form1_Load will decrypt
        ' it next time.
        My.Settings.UserID = Encrypt(txtUserID.Text)
        My.Settings.Save()
        txtUserID.ReadOnly = True
        lckUserID.ImageKey = "LockOn.png"
        ToolTip1.SetToolTip(lckUserID, "ログインIDを編集")
    End Sub

    Private Sub txtPasswd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPasswd.TextChanged
        msrssTool.RakutenPasswd = txtPasswd.Text
    End Sub

    Private Sub txtPasswd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPasswd.KeyDown
        If e.KeyCode = Keys.Enter Then
            PasswdLockOn()
        End If
    End Sub

    Private Sub lckPasswd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lckPasswd.Click
        If txtPasswd.ReadOnly = True Then
            txtPasswd.ReadOnly = False
            lckPasswd.ImageKey = "LockOff.png"
            ToolTip1.SetToolTip(lckPasswd, "パスワードをロック")
        Else
            PasswdLockOn()
        End If
    End Sub

    Private Sub PasswdLockOn()
        My.Settings.Passwd = Encrypt(txtPasswd.Text)
        My.Settings.Save()
        txtPasswd.ReadOnly = True
        lckPasswd.ImageKey = "LockOn.png"
        ToolTip1.SetToolTip(lckPasswd, "パスワードを編集")
    End Sub


    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        ' The button caption doubles as the running state: MSRSSStart sets the stop caption and
        ' MSRSSStop restores the start caption.
        If btnStart.Text = "開始" Then
            MSRSSStart()
        Else
            MSRSSStop()
        End If
    End Sub

    Private Sub MSRSSStart()
        ' The on-screen values are pushed again before Start is set, so msrssTool starts with what
        ' is shown.
        msrssTool.RakutenUserID = txtUserID.Text
        msrssTool.RakutenPasswd = txtPasswd.Text
        msrssTool.Maximize = chkMaximize.Checked
        msrssTool.Start = True
        txtUserID.ReadOnly = True
        txtPasswd.ReadOnly = True
        btnStart.Text = "停止"
    End Sub

    Private Sub MSRSSStop()
        msrssTool.Start = False
        ' DispRegistStatus relocks both text boxes and re-applies registration gating.
        DispRegistStatus()
        btnStart.Text = "開始"
    End Sub

    Private Sub btnRegist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegist.Click
        Regist.c()
        DispRegistStatus()
    End Sub

    Private Sub DispRegistStatus()
        txtUserID.ReadOnly = True
        txtPasswd.ReadOnly = True
        lckUserID.Enabled = True
        lckPasswd.Enabled = True
        lckUserID.ImageKey = "LockOn.png"
        lckPasswd.ImageKey = "LockOn.png"
        chkMaximize.Enabled = True
        If Regist.IsRegisted = True Then
            chkAutoStart.Enabled = True
            chkTrayIn.Enabled = True
            chkRun.Enabled = True
            grpRun.Enabled = True
        Else
            chkAutoStart.Enabled = False
            ' Unchecking raises the CheckedChanged handlers, which save False, so for unregistered
            ' users these options are also off in settings.
            chkAutoStart.Checked = False
            chkTrayIn.Enabled = False
            chkTrayIn.Checked = False
            chkRun.Enabled = False
            chkRun.Checked = False
            grpRun.Enabled = False
        End If
        lblRegistStatus.Text = IIf(Regist.IsRegisted = True, "送金済み正規ユーザ", "無料版ユーザ")
        ' The purchase link and button appear only for unregistered users.
        lnkRegi.Visible = IIf(Regist.IsRegisted = True, False, True)
        btnRegist.Visible = IIf(Regist.IsRegisted = True, False, True)
    End Sub

    ''' <summary>
    ''' DPAPI with CurrentUser scope means only the same Windows user can decrypt the result.
    ''' Settings copied to another account read back as empty.
    ''' </summary>
    Public Shared Function Encrypt(s As String) As String
        Dim data As Byte() = System.Text.Encoding.UTF8.GetBytes(s)
        Return Convert.ToBase64String(ProtectedData.Protect(data, Nothing, DataProtectionScope.CurrentUser))
    End Function

    ''' <summary>
    ''' Text that is not Base64 is handed to the legacy decoder instead. Base64 that this user
    ''' can't decrypt comes back empty.
    ''' </summary>
    Public Shared Function Decrypt(s As String) As String
        Try
            ' FromBase64String throws FormatException for non-Base64 text, and Unprotect throws
            ' CryptographicException when this Windows user cannot open the blob.
            Dim data As Byte() = ProtectedData.Unprotect(Convert.FromBase64String(s), Nothing, DataProtectionScope.CurrentUser)
            Return System.Text.Encoding.UTF8.GetString(data)
        Catch ex As FormatException
        Catch ex As CryptographicException
            Return ""
        End Try
        ' This line is reached only through the empty FormatException Catch, which falls through
        ' past End Try.
        Return DecryptLegacy(s)
    End Function

    Private Shared Function DecryptLegacy(s As String) As String
        ' The legacy format drops the first character, reverses the rest, then Base64-decodes it
        ' as ASCII. For example, "k==gZ" becomes "==gZ", then "Zg==", then "f".
        s = Mid(s, 2)
        s = StrReverse(s)
        ' Any byte above 127 decodes as "?" under ASCII.
        s = System.Text.Encoding.ASCII.GetString(Convert.FromBase64String(s))
        Return s
    End Function

    Private Sub lblRegistStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRegistStatus.Click
        ' The toggle acts only when the process name contains ".vshost", and otherwise the click
        ' does nothing. When registered it clears the Regist setting; when not, it calls
        ' Regist.RegistOK.
        If InStr(System.Diagnostics.Process.GetCurrentProcess().ProcessName, ".vshost") > 0 Then
            If Regist.IsRegisted = True Then
                My.Settings.Regist = ""
                My.Settings.Save()
            Else
                Regist.RegistOK()
            End If
            DispRegistStatus()
        End If
    End Sub

    Delegate Sub LoginErrorDelegate()

    Private Sub msrss_LoginError() Handles msrssTool.LoginError
        ' LoginError may arrive on a non-UI thread. Invoke re-enters this same method on the UI
        ' thread, and the outer call then returns.
        If Me.InvokeRequired = True Then
            Me.Invoke(New LoginErrorDelegate(AddressOf msrss_LoginError))
            Exit Sub
        End If

        MSRSSStop()
        MsgBox("ログイン失敗")
    End Sub

    Private Sub btnClearPass_Click(sender As Object, e As EventArgs) Handles btnClearPass.Click
        If MsgBox("安全のためログインID、パスワードの設定を消去し、MSDEMOに戻します。", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
        ' Setting Text fires TextChanged, so msrssTool gets the demo values at once. With both
        ' settings blank, the next Form1_Load skips decryption, and the lock methods then save the
        ' boxes' starting text encrypted.
        txtUserID.Text = "MSDEMO"
        txtPasswd.Text = "MSDEMO"
        My.Settings.UserID = ""
        My.Settings.Passwd = ""
        My.Settings.Save()
    End Sub

    Private Sub chkAutoStart_CheckedChanged(sender As Object, e As EventArgs) Handles chkAutoStart.CheckedChanged
        ' AutoStart is read back only in Form1_Load, and only for registered users.
        My.Settings.AutoStart = chkAutoStart.Checked
        My.Settings.Save()
    End Sub

    Private Sub chkMaximize_CheckedChanged(sender As Object, e As EventArgs) Handles chkMaximize.CheckedChanged
        ' The value is pushed to msrssTool immediately as well as saved for the next start.
        msrssTool.Maximize = chkMaximize.Checked
        My.Settings.Maximize = chkMaximize.Checked
        My.Settings.Save()
    End Sub


    Private Sub chkTrayIn_CheckedChanged(sender As Object, e As EventArgs) Handles chkTrayIn.CheckedChanged
        My.Settings.TrayIn = chkTrayIn.Checked
        My.Settings.Save()
    End Sub

    Private Sub NotifyIcon1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ShowForm()
        End If
    End Sub

    Public Sub TrayIn()
        NotifyIcon1.Text = Me.Text
        NotifyIcon1.Visible = True

        'フォームを隠し、タスクバーからも削除する
        Me.Hide()
        ' Resetting to Normal after hiding brings a window that was minimized into the tray back
        ' at normal size. The Resize this raises does not re-enter TrayIn, because the state is no
        ' longer Minimized.
        Me.WindowState = Windows.Forms.FormWindowState.Normal
    End Sub

    Public Sub TrayOut()        'タスクトレイからの復帰
        NotifyIcon1.Visible = False
        ShowForm()
    End Sub

    Public Sub ShowForm()
        ' ShowForm leaves the tray icon visible, and only TrayOut hides it.
        ShowInTaskbar = True

        'フォームをタスクバーに表示する
        Me.Show()
        Me.WindowState = Windows.Forms.FormWindowState.Normal
    End Sub

    Private Sub 終了ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 終了ToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub fMain_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Minimizing sends the form to the tray only when that option is checked.
        If chkTrayIn.Checked = True AndAlso Me.WindowState = FormWindowState.Minimized Then
            TrayIn()
        End If
    End Sub

    Private Sub lnkRegi_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkRegi.LinkClicked
        lnkRegi.LinkVisited = True
        System.Diagnostics.Process.Start("http://www.vector.co.jp/soft/winnt/business/se476280.html")
    End Sub

    Private Sub lnkSite_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkSite.LinkClicked
        lnkSite.LinkVisited = True
        System.Diagnostics.Process.Start("http://tools-site.example/blog/msrss.html")
    End Sub

    Private Sub btnOpenFileDialog_Click(sender As Object, e As EventArgs) Handles btnOpenFileDialog.Click
        OpenFileDialog1.Title = "起動ファイルを指定"

        ' Cancel keeps the previous path and setting.
        If OpenFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then Exit Sub

        txtRunExe.Text = OpenFileDialog1.FileName
        My.Settings.RunExe = txtRunExe.Text
        My.Settings.Save()
    End Sub

    Private Sub chkRun_CheckedChanged(sender As Object, e As EventArgs) Handles chkRun.CheckedChanged
        dteRunTime.Enabled = chkRun.Checked
        txtRunExe.Enabled = chkRun.Checked
        ' Timer1 runs only while the scheduled run is enabled.
        Timer1.Enabled = chkRun.Checked
        My.Settings.Run = chkRun.Checked
        My.Settings.Save()
    End Sub

    Private Sub dteRunTime_Validated(sender As Object, e As EventArgs) Handles dteRunTime.Validated
        ' Validated fires once focus leaves and validation passes, so typing alone does not save.
        My.Settings.RunTime = dteRunTime.Text
        My.Settings.Save()
    End Sub

    Private Sub txtRunExe_Validated(sender As Object, e As EventArgs) Handles txtRunExe.Validated
        My.Settings.RunExe = txtRunExe.Text
        My.Settings.Save()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The Static value keeps the last minute seen across ticks, so a launch happens at most
        ' once per matching minute. At 09:30, the first tick stores "09:30" and may launch, and
        ' later ticks in that minute exit early.
        Static PrevDate As String = ""
        Dim CurDate As String = Now.ToString("HH:mm")

        If PrevDate = CurDate Then Exit Sub

        PrevDate = CurDate

        ' The comparison is on strings, so dteRunTime must display exactly "HH:mm" text, such as
        ' "09:30", to match.
        If CurDate = dteRunTime.Text Then
            Try
                ' A failed launch, such as a missing path, shows the message instead of
                ' propagating, and the timer keeps running.
                System.Diagnostics.Process.Start(txtRunExe.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub
End Class
