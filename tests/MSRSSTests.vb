''' <summary>
''' Drives fMain's Start button against the MS and RSS executables under Stubs, and checks that the
''' status labels and the running processes follow. The constructor resets the settings and points
''' ProgramFiles(x86) at Stubs, so MSRSS.Launch starts the copies found there. Dispose kills every
''' process under either name, so no test leaves one behind for the next.
''' </summary>
Public Class MSRSSTests
    Implements IDisposable

    Private ReadOnly Stubs As String = IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(MSRSSTests).Assembly.Location), "..", "..", "..", "..", "stubs"))

    Public Sub New()
        Settings.Reset()
        Environment.SetEnvironmentVariable("ProgramFiles(x86)", Stubs)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        EndStandIns()
    End Sub

    Private Shared Sub EndStandIns()
        For Each name As String In {"MarketSpeed", "RSS"}
            For Each p As Process In Process.GetProcessesByName(name)
                p.Kill()
                p.WaitForExit()
            Next
        Next
    End Sub

    ''' <summary>
    ''' Pumps the window's messages, so that its status timer ticks, until test holds or 10 s pass.
    ''' </summary>
    Private Shared Function Within10s(ByVal test As Func(Of Boolean)) As Boolean
        Dim limit As Date = Now.AddSeconds(10)
        Do Until test() OrElse Now > limit
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
        Return test()
    End Function

    <Fact>
    Public Sub StartRunsMSAndKeepsItRunningStopLeavesIt()
        Using f As fMain = OpenMain()
            f.btnStart.PerformClick()
            Assert.Equal("停止", f.btnStart.Text)
            Assert.True(f.txtUserID.ReadOnly)
            Assert.True(f.txtPasswd.ReadOnly)
            ' The label changes only when the form's status timer ticks, and Within10s lets that
            ' happen by pumping messages.
            Assert.True(Within10s(Function() f.lblIsMSRunning.Text = "起動中"))

            ' Closing MS while started brings it back.
            EndStandIns()
            ' Exactly one process means the watcher relaunched MS once, not several times.
            Assert.True(Within10s(Function() Process.GetProcessesByName("MarketSpeed").Length = 1))

            f.btnStart.PerformClick()
            Assert.Equal("開始", f.btnStart.Text)
            EndStandIns()
            Assert.True(Within10s(Function() f.lblIsMSRunning.Text = ""))
            ' After Stop, the watcher ends within its one-second wait. Two seconds would give a
            ' still-running watcher time to relaunch MS, so an empty list shows that it really
            ' stopped.
            Threading.Thread.Sleep(2000)
            Assert.Empty(Process.GetProcessesByName("MarketSpeed"))
        End Using
    End Sub

    <Fact>
    Public Sub StatusShowsStandInsStartedByHand()
        Using f As fMain = OpenMain()
            Process.Start(IO.Path.Combine(Stubs, "MarketSpeed", "RSS", "RSS.exe"))
            Assert.True(Within10s(Function() f.lblIsRSSRunning.Text = "起動中"))
            Assert.Equal("", f.lblIsMSRunning.Text)
            EndStandIns()
            Assert.True(Within10s(Function() f.lblIsRSSRunning.Text = ""))
        End Using
    End Sub
End Class
