''' <summary>
''' Checks how fMain treats a user with no registration. The settings are reset before each test, so
''' Settings.Regist holds no matching value and IsRegisted is False.
''' </summary>
Public Class RegistTests
    Public Sub New()
        Settings.Reset()
    End Sub

    <Fact>
    Public Sub UnregisteredStartForcesPaidOptionsOffAndSavesThat()
        Settings.AutoStart = True
        Settings.TrayIn = True
        Settings.Run = True
        Settings.Save()
        Using f As fMain = OpenMain()
            For Each c As CheckBox In {f.chkAutoStart, f.chkTrayIn, f.chkRun}
                Assert.False(c.Checked)
                Assert.False(c.Enabled)
            Next
            Assert.False(f.grpRun.Enabled)
            Assert.False(f.Timer1.Enabled)
        End Using
        ' Load checks chkRun from the saved True; forcing it off saves False again.
        Settings.Reload()
        Assert.False(Settings.Run)
    End Sub

    <Fact>
    Public Sub WrongKeyIsRefusedAndEmptyOrCancelDoesNothing()
        Using f As fMain = OpenMain()
            ' The key prompt, then the wrong-key message.
            Assert.Equal(2, Answering(AddressOf f.btnRegist.PerformClick, "MSRSS-0000-0000", ""))
            Assert.Equal(1, Answering(AddressOf f.btnRegist.PerformClick, ""))
            Assert.Equal(1, Answering(AddressOf f.btnRegist.PerformClick, Cancel))
            Assert.Equal("無料版ユーザ", f.lblRegistStatus.Text)
            Assert.True(f.btnRegist.Visible)
            Assert.False(f.chkAutoStart.Enabled)
        End Using
        Assert.Equal("", Settings.Regist)
    End Sub
End Class
