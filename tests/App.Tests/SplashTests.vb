Imports System.Diagnostics
Imports System.IO
Imports System.Reflection

Public Class SplashTests

    Private Shared ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory

    Private Shared Function StartMono(ByVal program As String, ByVal args As String) As Process
        Dim info As New ProcessStartInfo("mono", """" & Path.Combine(Folder, program) & """ " & args)
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(info)
    End Function

    Private Shared Function Probe(ByVal args As String) As String
        Using p As Process = StartMono("App.Tests.exe", args)
            Dim output As String = p.StandardOutput.ReadToEnd().Trim()
            p.WaitForExit()
            Return output
        End Using
    End Function

    <Fact>
    Public Sub StartsAndClosesOnSignal()
        Dim signal As String = Path.Combine(Folder, "Slash_Finished.sig")
        Using p As Process = StartMono("App.exe", """Probando"" 5")
            Assert.False(p.WaitForExit(4000))
            File.WriteAllText(signal, "")
            Assert.True(p.WaitForExit(5000))
        End Using
        Assert.False(File.Exists(signal))
    End Sub

    <Fact>
    Public Sub StatusTextAndMaximumComeFromArguments()
        Assert.Equal("Probando|5", Probe("""Probando"" 5"))
        Assert.Equal("Probando|70", Probe("""Probando"" abc"))
        Assert.Equal("Intentando Conectar Al Servidor....|70", Probe(""))
    End Sub

    <Fact>
    Public Sub ClosesItselfAfterTimeOut()
        Dim form As New splash.Frm_Splash()
        form.Timer3.Interval = 300
        Dim watchdog As New Timer()
        watchdog.Interval = 10000
        AddHandler watchdog.Tick, Sub() form.Close()
        watchdog.Start()
        Dim clock As Stopwatch = Stopwatch.StartNew()
        Application.Run(form)
        watchdog.Stop()
        Assert.True(clock.ElapsedMilliseconds < 5000)
    End Sub

    <Fact>
    Public Sub OpensCentredWithRoundedCorners()
        Dim form As New splash.Frm_Splash()
        form.Show()
        Dim screen As Rectangle = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea
        Assert.Equal(screen.Left + (screen.Width - form.Width) \ 2, form.Left)
        Assert.False(form.Region.IsVisible(1, 1))
        Assert.True(form.Region.IsVisible(10, 1))
        Assert.False(form.PtrFondoIncio.Region.IsVisible(1, 1))
        form.Close()
    End Sub

    <Fact>
    Public Sub DragsWithThePointer()
        Dim form As New splash.Frm_Splash()
        form.Show()
        Application.DoEvents()
        Dim start As Point = form.Location
        Cursor.Position = start + New Size(20, 20)
        Mouse(form.lbl_state, "OnMouseDown")
        Cursor.Position = start + New Size(50, 40)
        Mouse(form.PtrLogo, "OnMouseMove")
        Assert.Equal(start + New Size(30, 20), form.Location)
        Mouse(form.LabelX1, "OnMouseUp")
        Cursor.Position = start + New Size(90, 90)
        Mouse(form.PtrFondoIncio, "OnMouseMove")
        Assert.Equal(start + New Size(30, 20), form.Location)
        form.Close()
    End Sub

    Private Shared Sub Mouse(ByVal target As Control, ByVal handler As String)
        GetType(Control).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
    End Sub

End Class
