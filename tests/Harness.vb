''' <summary>
''' Opens fMain as the program does, and answers the modal dialogs that an action on it opens.
''' </summary>
Module Harness
    ReadOnly Property Settings As Global.MSRSS.My.MySettings
        Get
            Return Global.MSRSS.My.MySettings.Default
        End Get
    End Property

    ''' <summary>
    ''' Shows a new fMain, which runs Load and Shown as on a start.
    ''' </summary>
    Function OpenMain() As fMain
        Dim f As New fMain
        ' fMain's status timer belongs to no container and outlives a disposed form, since the
        ' program ends instead (FormClosed calls End). Stopping it keeps it out of later tests.
        Dim status As Timer = GetType(fMain).GetField("_tim1sec", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
        AddHandler f.Disposed, Sub() status.Stop()
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Public Const Cancel As String = "(Cancel)"

    ''' <summary>
    ''' Runs action, answering each dialog it opens in turn: Cancel presses Cancel, any other reply
    ''' is typed into the dialog's text box, if it has one, and OK is pressed. Dialogs beyond the
    ''' replies get Cancel. Returns how many dialogs there were.
    ''' </summary>
    Function Answering(ByVal action As Action, ByVal ParamArray replies As String()) As Integer
        Dim count As Integer = 0
        Dim answered As Form = Nothing
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick,
            Sub()
                For Each dlg As Form In Application.OpenForms
                    If dlg.Modal = False OrElse dlg Is answered Then Continue For
                    answered = dlg
                    Dim reply As String = If(count < replies.Length, replies(count), Cancel)
                    count += 1
                    For Each c As Control In dlg.Controls
                        If TypeOf c Is TextBox AndAlso reply <> Cancel Then c.Text = reply
                    Next
                    If reply = Cancel AndAlso dlg.CancelButton IsNot Nothing Then
                        dlg.CancelButton.PerformClick()
                    Else
                        dlg.AcceptButton.PerformClick()
                    End If
                    Exit For
                Next
            End Sub
        t.Start()
        Try
            action()
        Finally
            t.Dispose()
        End Try
        Return count
    End Function
End Module
