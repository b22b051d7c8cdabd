' Stand-in for MS (MarketSpeed.exe) and RSS (RSS.exe), the Windows programs that MSRSS starts.
' It is bundled once under each name; its window shows the name it runs under, and it runs until
' that window is closed.
Module Stub
    Sub Main()
        Dim f As New Form
        f.Text = IO.Path.GetFileName(Process.GetCurrentProcess().ProcessName)
        f.Controls.Add(New Label With {.Text = f.Text, .Dock = DockStyle.Fill})
        Application.Run(f)
    End Sub
End Module
