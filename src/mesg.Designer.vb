<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class mesg
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdcontinue = New System.Windows.Forms.Button()
        Me.txtpwd = New System.Windows.Forms.TextBox()
        Me.cmdclose = New System.Windows.Forms.Button()
        Me.cmdhelp = New System.Windows.Forms.LinkLabel()
        Me.lblpwd = New System.Windows.Forms.Label()
        Me.boxy = New System.Windows.Forms.Panel()
        Me.cmdpwd = New System.Windows.Forms.Button()
        Me.frameOptions = New System.Windows.Forms.GroupBox()
        Me.cmdsignout = New System.Windows.Forms.LinkLabel()
        Me.cmdwinkey = New System.Windows.Forms.LinkLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.timerOut = New System.Windows.Forms.Timer(Me.components)
        Me.TimerActivate = New System.Windows.Forms.Timer(Me.components)
        Me.boxy.SuspendLayout()
        Me.frameOptions.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(10, 9)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Program blocked"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdcontinue
        '
        Me.cmdcontinue.BackColor = System.Drawing.Color.Transparent
        Me.cmdcontinue.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdcontinue.ForeColor = System.Drawing.Color.Black
        Me.cmdcontinue.Location = New System.Drawing.Point(13, 18)
        Me.cmdcontinue.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdcontinue.Name = "cmdcontinue"
        Me.cmdcontinue.Size = New System.Drawing.Size(88, 28)
        Me.cmdcontinue.TabIndex = 1
        Me.cmdcontinue.Text = "Continue"
        Me.cmdcontinue.UseVisualStyleBackColor = False
        '
        'txtpwd
        '
        Me.txtpwd.Location = New System.Drawing.Point(13, 151)
        Me.txtpwd.Margin = New System.Windows.Forms.Padding(4)
        Me.txtpwd.MaxLength = 99
        Me.txtpwd.Name = "txtpwd"
        Me.txtpwd.Size = New System.Drawing.Size(273, 21)
        Me.txtpwd.TabIndex = 0
        Me.txtpwd.UseSystemPasswordChar = True
        '
        'cmdclose
        '
        Me.cmdclose.BackColor = System.Drawing.Color.Transparent
        Me.cmdclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdclose.ForeColor = System.Drawing.Color.Black
        Me.cmdclose.Location = New System.Drawing.Point(109, 18)
        Me.cmdclose.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdclose.Name = "cmdclose"
        Me.cmdclose.Size = New System.Drawing.Size(88, 28)
        Me.cmdclose.TabIndex = 2
        Me.cmdclose.Text = "Cancel"
        Me.cmdclose.UseVisualStyleBackColor = False
        '
        'cmdhelp
        '
        Me.cmdhelp.AutoSize = True
        Me.cmdhelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdhelp.LinkColor = System.Drawing.Color.DodgerBlue
        Me.cmdhelp.Location = New System.Drawing.Point(216, 25)
        Me.cmdhelp.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.cmdhelp.Name = "cmdhelp"
        Me.cmdhelp.Size = New System.Drawing.Size(33, 15)
        Me.cmdhelp.TabIndex = 7
        Me.cmdhelp.TabStop = True
        Me.cmdhelp.Text = "Help"
        '
        'lblpwd
        '
        Me.lblpwd.AutoSize = True
        Me.lblpwd.BackColor = System.Drawing.Color.Transparent
        Me.lblpwd.ForeColor = System.Drawing.Color.Black
        Me.lblpwd.Location = New System.Drawing.Point(10, 131)
        Me.lblpwd.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblpwd.Name = "lblpwd"
        Me.lblpwd.Size = New System.Drawing.Size(64, 15)
        Me.lblpwd.TabIndex = 6
        Me.lblpwd.Text = "Password:"
        '
        'boxy
        '
        Me.boxy.BackColor = System.Drawing.Color.White
        Me.boxy.Controls.Add(Me.cmdpwd)
        Me.boxy.Controls.Add(Me.frameOptions)
        Me.boxy.Controls.Add(Me.Label3)
        Me.boxy.Controls.Add(Me.Panel2)
        Me.boxy.Controls.Add(Me.Panel1)
        Me.boxy.Controls.Add(Me.txtpwd)
        Me.boxy.Controls.Add(Me.lblpwd)
        Me.boxy.Location = New System.Drawing.Point(136, 47)
        Me.boxy.Margin = New System.Windows.Forms.Padding(4)
        Me.boxy.Name = "boxy"
        Me.boxy.Size = New System.Drawing.Size(300, 351)
        Me.boxy.TabIndex = 9
        Me.boxy.Visible = False
        '
        'cmdpwd
        '
        Me.cmdpwd.BackColor = System.Drawing.Color.Transparent
        Me.cmdpwd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdpwd.ForeColor = System.Drawing.Color.Black
        Me.cmdpwd.Location = New System.Drawing.Point(13, 180)
        Me.cmdpwd.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdpwd.Name = "cmdpwd"
        Me.cmdpwd.Size = New System.Drawing.Size(61, 28)
        Me.cmdpwd.TabIndex = 3
        Me.cmdpwd.Text = "Options"
        Me.cmdpwd.UseVisualStyleBackColor = False
        '
        'frameOptions
        '
        Me.frameOptions.Controls.Add(Me.cmdsignout)
        Me.frameOptions.Controls.Add(Me.cmdwinkey)
        Me.frameOptions.Location = New System.Drawing.Point(13, 205)
        Me.frameOptions.Name = "frameOptions"
        Me.frameOptions.Size = New System.Drawing.Size(123, 63)
        Me.frameOptions.TabIndex = 15
        Me.frameOptions.TabStop = False
        Me.frameOptions.Visible = False
        '
        'cmdsignout
        '
        Me.cmdsignout.AutoSize = True
        Me.cmdsignout.LinkColor = System.Drawing.Color.DodgerBlue
        Me.cmdsignout.Location = New System.Drawing.Point(6, 34)
        Me.cmdsignout.Name = "cmdsignout"
        Me.cmdsignout.Size = New System.Drawing.Size(106, 15)
        Me.cmdsignout.TabIndex = 14
        Me.cmdsignout.TabStop = True
        Me.cmdsignout.Text = "Sign-out Windows"
        '
        'cmdwinkey
        '
        Me.cmdwinkey.AutoSize = True
        Me.cmdwinkey.LinkColor = System.Drawing.Color.DodgerBlue
        Me.cmdwinkey.Location = New System.Drawing.Point(6, 15)
        Me.cmdwinkey.Name = "cmdwinkey"
        Me.cmdwinkey.Size = New System.Drawing.Size(67, 15)
        Me.cmdwinkey.TabIndex = 13
        Me.cmdwinkey.TabStop = True
        Me.cmdwinkey.Text = "Start Menu"
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(10, 50)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(276, 64)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "This program is locked. After you enter the password the program is unlocked unti" &
    "l you Sign-out. Or right-click the ProgramLock tray icon to reset ProgramLock."
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.cmdcontinue)
        Me.Panel2.Controls.Add(Me.cmdhelp)
        Me.Panel2.Controls.Add(Me.cmdclose)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 287)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(300, 64)
        Me.Panel2.TabIndex = 10
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.OrangeRed
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(300, 35)
        Me.Panel1.TabIndex = 9
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'timerOut
        '
        Me.timerOut.Enabled = True
        Me.timerOut.Interval = 60000
        '
        'TimerActivate
        '
        Me.TimerActivate.Enabled = True
        Me.TimerActivate.Interval = 5000
        '
        'mesg
        '
        Me.AcceptButton = Me.cmdcontinue
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.BackColor = System.Drawing.Color.Black
        Me.CancelButton = Me.cmdclose
        Me.ClientSize = New System.Drawing.Size(536, 443)
        Me.ControlBox = False
        Me.Controls.Add(Me.boxy)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "mesg"
        Me.Opacity = 0.85R
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "mesg"
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.boxy.ResumeLayout(False)
        Me.boxy.PerformLayout()
        Me.frameOptions.ResumeLayout(False)
        Me.frameOptions.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents cmdcontinue As Windows.Forms.Button
    Friend WithEvents txtpwd As Windows.Forms.TextBox
    Friend WithEvents cmdclose As Windows.Forms.Button
    Friend WithEvents lblpwd As Windows.Forms.Label
    Friend WithEvents cmdhelp As Windows.Forms.LinkLabel
    Friend WithEvents boxy As Windows.Forms.Panel
    Friend WithEvents Panel1 As Windows.Forms.Panel
    Friend WithEvents Panel2 As Windows.Forms.Panel
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents cmdwinkey As Windows.Forms.LinkLabel
    Friend WithEvents cmdsignout As Windows.Forms.LinkLabel
    Friend WithEvents frameOptions As Windows.Forms.GroupBox
    Friend WithEvents cmdpwd As Windows.Forms.Button
    Friend WithEvents Timer2 As Windows.Forms.Timer
    Friend WithEvents timerOut As Windows.Forms.Timer
    Friend WithEvents TimerActivate As Windows.Forms.Timer
End Class
