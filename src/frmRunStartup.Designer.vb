<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRunStartup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents rbnAllUsers As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCurrentUser As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRunStartup))
        Me.cmdOK = New System.Windows.Forms.Button
        Me.rbnAllUsers = New System.Windows.Forms.RadioButton
        Me.rbnCurrentUser = New System.Windows.Forms.RadioButton
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'cmdOK
        '
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.Location = New System.Drawing.Point(104, 64)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 21)
        Me.cmdOK.TabIndex = 4
        Me.cmdOK.Text = "OK"
        '
        'rbnAllUsers
        '
        Me.rbnAllUsers.Checked = True
        Me.rbnAllUsers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnAllUsers.Location = New System.Drawing.Point(96, 8)
        Me.rbnAllUsers.Name = "rbnAllUsers"
        Me.rbnAllUsers.Size = New System.Drawing.Size(184, 16)
        Me.rbnAllUsers.TabIndex = 5
        Me.rbnAllUsers.TabStop = True
        Me.rbnAllUsers.Text = "Run on startup for all users"
        '
        'rbnCurrentUser
        '
        Me.rbnCurrentUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnCurrentUser.Location = New System.Drawing.Point(96, 32)
        Me.rbnCurrentUser.Name = "rbnCurrentUser"
        Me.rbnCurrentUser.Size = New System.Drawing.Size(184, 16)
        Me.rbnCurrentUser.TabIndex = 6
        Me.rbnCurrentUser.Text = "Run on startup for current user"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(58, 59)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'frmRunStartup
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(288, 96)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.rbnCurrentUser)
        Me.Controls.Add(Me.rbnAllUsers)
        Me.Controls.Add(Me.cmdOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmRunStartup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Run On Startup"
        Me.ResumeLayout(False)

    End Sub

End Class
