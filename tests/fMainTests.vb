''' <summary>
''' Exercises fMain's own controls: the lock buttons that toggle a field's ReadOnly state and save
''' it, encrypted storage of the user ID and password with a fallback for the legacy form, the clear
''' button, the maximize option and the close prompt. Each test starts from reset settings. Values
''' written by one fMain are checked through Settings.Reload and a second OpenMain, because the form
''' saves them to disk and not only in memory.
''' </summary>
Public Class fMainTests
    Public Sub New()
        Settings.Reset()
    End Sub

    <Fact>
    Public Sub WindowOpensWithVersionStatusAndLocks()
        Using f As fMain = OpenMain()
            Assert.StartsWith("MSRSS Ver.", f.lblVer.Text)
            Assert.Equal("無料版ユーザ", f.lblRegistStatus.Text)
            Assert.Equal("", f.lblIsMSRunning.Text)
            Assert.Equal("", f.lblIsMSLogin.Text)
            Assert.Equal(2, f.ImageList1.Images.Count)
            Assert.Equal("LockOn.png", f.lckUserID.ImageKey)
            Assert.True(f.txtUserID.ReadOnly)
        End Using
    End Sub

    <Fact>
    Public Sub LockButtonsSaveFieldsEncryptedAndTheyComeBack()
        Using f As fMain = OpenMain()
            f.lckUserID.PerformClick()
            Assert.False(f.txtUserID.ReadOnly)
            Assert.Equal("LockOff.png", f.lckUserID.ImageKey)
            f.txtUserID.Text = "user1"
            f.lckUserID.PerformClick()
            Assert.True(f.txtUserID.ReadOnly)

            ' The braces in the password check that the value comes back unchanged through
            ' encryption and reload.
            f.lckPasswd.PerformClick()
            f.txtPasswd.Text = "pass{1}"
            f.lckPasswd.PerformClick()
        End Using
        Settings.Reload()
        ' The stored text differs from the plain value, yet Decrypt turns it back, so the setting
        ' holds the encrypted form.
        Assert.NotEqual("user1", Settings.UserID)
        Assert.Equal("user1", fMain.Decrypt(Settings.UserID))
        Using f As fMain = OpenMain()
            Assert.Equal("user1", f.txtUserID.Text)
            Assert.Equal("pass{1}", f.txtPasswd.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LegacyValueIsReadAndSavedAgainInTheNewForm()
        ' "AB" in the legacy form: a leading character, then reversed Base64 of "AB".
        Settings.UserID = "x=IUQ"
        Settings.Save()
        Using f As fMain = OpenMain()
            Assert.Equal("AB", f.txtUserID.Text)
        End Using
        ' Loading a legacy value rewrites it, so after the form closes the setting holds the new
        ' encrypted form.
        Assert.NotEqual("x=IUQ", Settings.UserID)
        Assert.Equal("AB", fMain.Decrypt(Settings.UserID))

        ' Base64 that this user can't decrypt, as from another account, is not read as legacy.
        Assert.Equal("", fMain.Decrypt(Convert.ToBase64String(Text.Encoding.ASCII.GetBytes("another account"))))
    End Sub

    <Fact>
    Public Sub ClearAsksThenPutsDemoBackAndClearsSavedValues()
        Settings.UserID = fMain.Encrypt("user1")
        Settings.Save()
        Using f As fMain = OpenMain()
            ' Cancel on the confirmation leaves both the field and the saved value as they were.
            Assert.Equal(1, Answering(AddressOf f.btnClearPass.PerformClick, Cancel))
            Assert.Equal("user1", f.txtUserID.Text)
            Assert.NotEqual("", Settings.UserID)

            ' Any reply other than Cancel presses OK. The fields then fall back to MSDEMO and the
            ' saved values are emptied.
            Assert.Equal(1, Answering(AddressOf f.btnClearPass.PerformClick, ""))
            Assert.Equal("MSDEMO", f.txtUserID.Text)
            Assert.Equal("MSDEMO", f.txtPasswd.Text)
        End Using
        Settings.Reload()
        Assert.Equal("", Settings.UserID)
        Assert.Equal("", Settings.Passwd)
    End Sub

    <Fact>
    Public Sub MaximizeIsSavedAndComesBack()
        Using f As fMain = OpenMain()
            f.chkMaximize.Checked = True
        End Using
        Settings.Reload()
        Using f As fMain = OpenMain()
            Assert.True(f.chkMaximize.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingAsksAndCancelKeepsTheWindowOpen()
        ' OK would end the test process through End, so only Cancel is tried.
        Using f As fMain = OpenMain()
            Assert.Equal(1, Answering(AddressOf f.Close, Cancel))
            Assert.True(f.Visible)
        End Using
    End Sub
End Class
