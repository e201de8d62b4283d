Namespace splash
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Splash
    Inherits RoundedForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.ColorWithAlpha1 = New BlueActivity.Controls.ColorWithAlpha()
        Me.ColorWithAlpha2 = New BlueActivity.Controls.ColorWithAlpha()
        Me.ColorWithAlpha3 = New BlueActivity.Controls.ColorWithAlpha()
        Me.lbl_state = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PtrLogo = New System.Windows.Forms.PictureBox()
        Me.PtrFondoIncio = New splash.CustomComponents.RoundedPictureBox()
        Me.ColorGroupBox1 = New ColorGroupBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PtrLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PtrFondoIncio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ColorGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        '
        'ProgressBar1
        '
        Me.ProgressBar1.ForeColor = System.Drawing.Color.LightGreen
        Me.ProgressBar1.Location = New System.Drawing.Point(4, 205)
        Me.ProgressBar1.Maximum = 70
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(491, 18)
        Me.ProgressBar1.TabIndex = 9
        Me.ProgressBar1.Visible = False
        '
        'ColorWithAlpha1
        '
        Me.ColorWithAlpha1.Alpha = 255
        Me.ColorWithAlpha1.Color = System.Drawing.Color.White
        Me.ColorWithAlpha1.Parent = Nothing
        '
        'ColorWithAlpha2
        '
        Me.ColorWithAlpha2.Alpha = 255
        Me.ColorWithAlpha2.Color = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.ColorWithAlpha2.Parent = Nothing
        '
        'ColorWithAlpha3
        '
        Me.ColorWithAlpha3.Alpha = 255
        Me.ColorWithAlpha3.Color = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.ColorWithAlpha3.Parent = Nothing
        '
        'lbl_state
        '
        Me.lbl_state.BackColor = System.Drawing.Color.White
        Me.lbl_state.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_state.ForeColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.lbl_state.Location = New System.Drawing.Point(8, 225)
        Me.lbl_state.Name = "lbl_state"
        Me.lbl_state.Size = New System.Drawing.Size(324, 23)
        Me.lbl_state.TabIndex = 1
        Me.lbl_state.Text = "Intentando Conectar Al Servidor...."
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.White
        Me.LabelX1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LabelX1.Location = New System.Drawing.Point(8, 10)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(324, 23)
        Me.LabelX1.TabIndex = 39
        Me.LabelX1.Text = "Un momento por favor"
        '
        'Timer2
        '
        '
        'Timer3
        '
        Me.Timer3.Interval = 200000
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Image = My.Resources.Resources.Trail_loading
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(139, 39)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(193, 187)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 40
        Me.PictureBox1.TabStop = False
        '
        'PtrLogo
        '
        Me.PtrLogo.BackColor = System.Drawing.Color.White
        Me.PtrLogo.Image = My.Resources.Resources.LOGO
        Me.PtrLogo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PtrLogo.Location = New System.Drawing.Point(390, 162)
        Me.PtrLogo.Name = "PtrLogo"
        Me.PtrLogo.Size = New System.Drawing.Size(93, 87)
        Me.PtrLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PtrLogo.TabIndex = 38
        Me.PtrLogo.TabStop = False
        '
        'PtrFondoIncio
        '
        Me.PtrFondoIncio.BackColor = System.Drawing.Color.White
        Me.PtrFondoIncio.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PtrFondoIncio.Location = New System.Drawing.Point(3, 2)
        Me.PtrFondoIncio.Name = "PtrFondoIncio"
        Me.PtrFondoIncio.radius = 10
        Me.PtrFondoIncio.Size = New System.Drawing.Size(493, 255)
        Me.PtrFondoIncio.TabIndex = 37
        Me.PtrFondoIncio.TabStop = False
        '
        'ColorGroupBox1
        '
        Me.ColorGroupBox1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.ColorGroupBox1.BorderRadius = 15
        Me.ColorGroupBox1.Controls.Add(Me.PictureBox1)
        Me.ColorGroupBox1.Controls.Add(Me.LabelX1)
        Me.ColorGroupBox1.Controls.Add(Me.lbl_state)
        Me.ColorGroupBox1.Controls.Add(Me.PtrLogo)
        Me.ColorGroupBox1.Location = New System.Drawing.Point(4, 2)
        Me.ColorGroupBox1.Name = "ColorGroupBox1"
        Me.ColorGroupBox1.Size = New System.Drawing.Size(491, 255)
        Me.ColorGroupBox1.TabIndex = 41
        Me.ColorGroupBox1.TabStop = False
        '
        'Frm_Splash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(499, 259)
        Me.ControlBox = False
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.ColorGroupBox1)
        Me.Controls.Add(Me.PtrFondoIncio)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(499, 259)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(499, 259)
        Me.Name = "Frm_Splash"
        Me.radius = 10
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Un momento por favor "
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PtrLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PtrFondoIncio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ColorGroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ColorWithAlpha1 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents ColorWithAlpha2 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents ColorWithAlpha3 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents lbl_state As DevComponents.DotNetBar.LabelX
    Friend WithEvents PtrLogo As System.Windows.Forms.PictureBox
    Friend WithEvents PtrFondoIncio As splash.CustomComponents.RoundedPictureBox
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ColorGroupBox1 As ColorGroupBox
End Class
End Namespace
