''' <summary>
''' Started by the tests with the arguments under test: loads the real splash, which reads this
''' process's command line, and prints the status text and progress maximum that its Load set.
''' </summary>
Module Probe
    Sub Main()
        Dim form As New splash.Frm_Splash()
        form.Show()
        Console.WriteLine(form.lbl_state.Text & "|" & form.ProgressBar1.Maximum)
        form.Close()
    End Sub
End Module
