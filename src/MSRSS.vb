Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports System.Threading

''' <summary>
''' Starts MS and RSS from their install folder, logs MS in with RakutenUserID and RakutenPasswd,
''' and reports the state of both. Start = True runs a watcher off the UI thread about once a
''' second; False stops it and leaves MS and RSS running.
''' </summary>
Public Class MSRSS
    Public Event LoginError()

    Public RakutenUserID As String = ""
    Public RakutenPasswd As String = ""
    Public Maximize As Boolean = False

    ' Process names, as Process.GetProcessesByName takes them, and install paths under
    ' %ProgramFiles(x86)%.
    Private Const MSName As String = "MarketSpeed"
    Private Const RSSName As String = "RSS"
    Private Const MSPath As String = "\MarketSpeed\MarketSpeed.exe"
    Private Const RSSPath As String = "\MarketSpeed\RSS\RSS.exe"

    ' Titles of MS's login window and of its main screen. Any other title counts as neither;
    ' Mono answers "null" for every window.
    Private Const LoginTitle As String = "ログイン"
    Private Const MainTitle As String = "MARKETSPEED"

    ' Still at the login window this long after typing means the login failed.
    Private Const LoginTimeoutSeconds As Integer = 30

    Private Const SW_MAXIMIZE As Integer = 3

    <DllImport("user32.dll")>
    Private Shared Function ShowWindow(ByVal hWnd As IntPtr, ByVal nCmdShow As Integer) As Boolean
    End Function

    ' Set to stop the running watcher; Nothing while stopped.
    Private Stopper As ManualResetEvent

    Public Property Start As Boolean
        Get
            Return Stopper IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            If Stopper IsNot Nothing Then Stopper.Set()
            Stopper = Nothing
            If value = True Then
                Stopper = New ManualResetEvent(False)
                Dim watcher As New Thread(AddressOf Watch)
                watcher.IsBackground = True
                watcher.Start(Stopper)
            End If
        End Set
    End Property

    Public ReadOnly Property IsMSRunning As Boolean
        Get
            Return Find(MSName) IsNot Nothing
        End Get
    End Property

    Public ReadOnly Property IsRSSRunning As Boolean
        Get
            Return Find(RSSName) IsNot Nothing
        End Get
    End Property

    Public ReadOnly Property IsMSLogin As Boolean
        Get
            Return IsAt(Find(MSName), MainTitle)
        End Get
    End Property

    Private Sub Watch(ByVal stopper As Object)
        Dim typedAt As Date = Nothing
        Dim maximized As Boolean = False
        Do
            Dim ms As Process = Find(MSName)
            If ms Is Nothing Then
                ' Not started yet, or ended while Start is on: start it and log in again.
                Launch(MSPath)
                typedAt = Nothing
                maximized = False
            ElseIf IsAt(ms, LoginTitle) Then
                If typedAt = Nothing Then
                    AppActivate(ms.Id)
                    SendKeys.SendWait(Escape(RakutenUserID) & "{TAB}" & Escape(RakutenPasswd) & "{ENTER}")
                    typedAt = Now
                ElseIf DateDiff(DateInterval.Second, typedAt, Now) >= LoginTimeoutSeconds Then
                    RaiseEvent LoginError()
                End If
            ElseIf IsAt(ms, MainTitle) Then
                If Maximize = True AndAlso maximized = False Then
                    ShowWindow(ms.MainWindowHandle, SW_MAXIMIZE)
                    maximized = True
                End If
                If IsRSSRunning = False Then Launch(RSSPath)
            End If
        Loop Until CType(stopper, ManualResetEvent).WaitOne(1000)
    End Sub

    Private Shared Function Find(ByVal name As String) As Process
        Dim found As Process() = Process.GetProcessesByName(name)
        Return If(found.Length > 0, found(0), Nothing)
    End Function

    Private Shared Function IsAt(ByVal ms As Process, ByVal title As String) As Boolean
        Return ms IsNot Nothing AndAlso InStr(ms.MainWindowTitle, title) = 1
    End Function

    Private Shared Sub Launch(ByVal path As String)
        Process.Start(Environment.GetEnvironmentVariable("ProgramFiles(x86)") & path)
    End Sub

    ''' <summary>
    ''' Braces SendKeys' special characters so that they arrive as typed.
    ''' </summary>
    Private Shared Function Escape(ByVal s As String) As String
        Return Regex.Replace(s, "[+^%~(){}\[\]]", "{$0}")
    End Function
End Class
