' A splash window shows a looping progress bar and can be dragged by any of its controls. It
' closes either when a signal file appears in the application folder or when Timer3 first ticks.
' Load takes the status text and the bar maximum from the command line and starts all three
' timers. Mouse down sets the shared drag fields, mouse move reads them and mouse up clears them.
#Region "IMPORTACIONES"
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports BlueActivity.Controls
#End Region


Namespace splash
Public Class Frm_Splash
    Private Declare Function CreateRoundRectRgn Lib "Gdi32.dll" (ByVal LR As Int32, ByVal TR As Int32, ByVal RR As Int32, ByVal BR As Int32, ByVal WE As Int32, ByVal HE As Int32) As IntPtr
    Friend n As Integer
    Public Shared moux As Integer
    Public Shared mouy As Integer
    ''' <summary>
    ''' Another process creates this file to ask the splash to close; Timer2 checks for it every 500
    ''' ms.
    ''' </summary>
    Private Shared CERRAR_SPLASH_SIGNAL As String = My.Application.Info.DirectoryPath & "\Slash_Finished.sig"
    Public Shared dragging As Boolean = False


    Private Sub Timer1_Tick(ByVal sender As System.Object, _
                    ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The bar loops. n rises by one per tick, is capped at Maximum and then reset to 0. With
        ' Maximum 100, tick 100 shows a full bar and tick 101 shows 1.
        n = n + 1
        Application.DoEvents()
        If n >= ProgressBar1.Maximum Then n = ProgressBar1.Maximum
        ProgressBar1.Value = n
        If n = ProgressBar1.Maximum Then n = 0
    End Sub

  

    Private Sub Frm_Splash_Load(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles MyBase.Load


        lbl_state.AutoSize = True
        ' If argument 2 is missing or not numeric, the assignment throws and the designer maximum
        ' stays.
        If Environment.GetCommandLineArgs.Length > 1 Then
            Dim myArgs() = Environment.GetCommandLineArgs()
            lbl_state.Text = myArgs(1)
            Try
                ProgressBar1.Maximum = myArgs(2)
            Catch
            End Try
        End If

        Timer1.Enabled = True
        Timer2.Interval = 500
        Timer2.Enabled = True
        Timer2.Start()
        Timer3.Enabled = True
        n = 0
    End Sub


    Private Sub PtrFondoIncio_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ProgressBar1.MouseDown, PtrLogo.MouseDown, PtrLogo.MouseDown, PtrFondoIncio.MouseDown, lbl_state.MouseDown, LabelX1.MouseDown
        dragging = True
        ' Keeps the cursor's offset from the form's corner, so dragging holds that point under the
        ' cursor.
        moux = Cursor.Position.X - Me.Left
        mouy = Cursor.Position.Y - Me.Top
    End Sub


    Private Sub PtrFondoIncio_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ProgressBar1.MouseMove, PtrLogo.MouseMove, PtrLogo.MouseMove, PtrFondoIncio.MouseMove, lbl_state.MouseMove, LabelX1.MouseMove
        If dragging = True Then
            Me.Top = Cursor.Position.Y - mouy
            Me.Left = Cursor.Position.X - moux
        End If
    End Sub

    Private Sub PtrFondoIncio_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ProgressBar1.MouseUp, PtrLogo.MouseUp, PtrLogo.MouseUp, PtrFondoIncio.MouseUp, lbl_state.MouseUp, LabelX1.MouseUp
        dragging = False
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If System.IO.File.Exists(CERRAR_SPLASH_SIGNAL) Then
            Timer2.Enabled = False
            Try
                ' Deleting the file stops a later splash run from closing at once on the same
                ' file.
                System.IO.File.Delete(CERRAR_SPLASH_SIGNAL)
            Catch ex As Exception

            End Try
            Me.Close()
        End If

    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' Disabled first so the timer cannot fire again.
        Timer3.Enabled = False
        Me.Close()
    End Sub

End Class
End Namespace
