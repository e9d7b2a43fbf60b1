<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEvaluation
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblUsesRemaining As System.Windows.Forms.Label
    Friend WithEvents lblRegister As System.Windows.Forms.Label
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents lblKey As System.Windows.Forms.Label
    Friend WithEvents txtSet1 As System.Windows.Forms.TextBox
    Friend WithEvents txtSet2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSet3 As System.Windows.Forms.TextBox
    Friend WithEvents txtSet4 As System.Windows.Forms.TextBox
    Friend WithEvents cmdRegister As System.Windows.Forms.Button
    Friend WithEvents cmdContinue As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents tmrExpired As System.Windows.Forms.Timer

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.lblUsesRemaining = New System.Windows.Forms.Label
        Me.lblRegister = New System.Windows.Forms.Label
        Me.lblUserName = New System.Windows.Forms.Label
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.lblKey = New System.Windows.Forms.Label
        Me.txtSet1 = New System.Windows.Forms.TextBox
        Me.txtSet2 = New System.Windows.Forms.TextBox
        Me.txtSet3 = New System.Windows.Forms.TextBox
        Me.txtSet4 = New System.Windows.Forms.TextBox
        Me.cmdRegister = New System.Windows.Forms.Button
        Me.cmdContinue = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.tmrExpired = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lblUsesRemaining
        '
        Me.lblUsesRemaining.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUsesRemaining.Location = New System.Drawing.Point(8, 8)
        Me.lblUsesRemaining.Name = "lblUsesRemaining"
        Me.lblUsesRemaining.Size = New System.Drawing.Size(344, 32)
        Me.lblUsesRemaining.TabIndex = 0
        Me.lblUsesRemaining.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRegister
        '
        Me.lblRegister.Location = New System.Drawing.Point(8, 48)
        Me.lblRegister.Name = "lblRegister"
        Me.lblRegister.Size = New System.Drawing.Size(344, 16)
        Me.lblRegister.TabIndex = 1
        Me.lblRegister.Text = "To register, enter your user name and registration key."
        '
        'lblUserName
        '
        Me.lblUserName.Location = New System.Drawing.Point(8, 72)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(96, 16)
        Me.lblUserName.TabIndex = 2
        Me.lblUserName.Text = "User Name:"
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(112, 72)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(240, 20)
        Me.txtUserName.TabIndex = 3
        '
        'lblKey
        '
        Me.lblKey.Location = New System.Drawing.Point(8, 100)
        Me.lblKey.Name = "lblKey"
        Me.lblKey.Size = New System.Drawing.Size(96, 16)
        Me.lblKey.TabIndex = 4
        Me.lblKey.Text = "Registration Key:"
        '
        'txtSet1
        '
        Me.txtSet1.Location = New System.Drawing.Point(112, 100)
        Me.txtSet1.MaxLength = 4
        Me.txtSet1.Name = "txtSet1"
        Me.txtSet1.Size = New System.Drawing.Size(52, 20)
        Me.txtSet1.TabIndex = 5
        '
        'txtSet2
        '
        Me.txtSet2.Location = New System.Drawing.Point(172, 100)
        Me.txtSet2.MaxLength = 4
        Me.txtSet2.Name = "txtSet2"
        Me.txtSet2.Size = New System.Drawing.Size(52, 20)
        Me.txtSet2.TabIndex = 6
        '
        'txtSet3
        '
        Me.txtSet3.Location = New System.Drawing.Point(232, 100)
        Me.txtSet3.MaxLength = 4
        Me.txtSet3.Name = "txtSet3"
        Me.txtSet3.Size = New System.Drawing.Size(52, 20)
        Me.txtSet3.TabIndex = 7
        '
        'txtSet4
        '
        Me.txtSet4.Location = New System.Drawing.Point(292, 100)
        Me.txtSet4.MaxLength = 4
        Me.txtSet4.Name = "txtSet4"
        Me.txtSet4.Size = New System.Drawing.Size(60, 20)
        Me.txtSet4.TabIndex = 8
        '
        'cmdRegister
        '
        Me.cmdRegister.Location = New System.Drawing.Point(8, 136)
        Me.cmdRegister.Name = "cmdRegister"
        Me.cmdRegister.Size = New System.Drawing.Size(96, 23)
        Me.cmdRegister.TabIndex = 9
        Me.cmdRegister.Text = "&Register"
        '
        'cmdContinue
        '
        Me.cmdContinue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdContinue.Location = New System.Drawing.Point(256, 136)
        Me.cmdContinue.Name = "cmdContinue"
        Me.cmdContinue.Size = New System.Drawing.Size(96, 23)
        Me.cmdContinue.TabIndex = 10
        Me.cmdContinue.Text = "&Continue"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(256, 136)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(96, 23)
        Me.cmdClose.TabIndex = 11
        Me.cmdClose.Text = "C&lose"
        Me.cmdClose.Visible = False
        '
        'tmrExpired
        '
        Me.tmrExpired.Interval = 500
        '
        'frmEvaluation
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(360, 168)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdContinue)
        Me.Controls.Add(Me.cmdRegister)
        Me.Controls.Add(Me.txtSet4)
        Me.Controls.Add(Me.txtSet3)
        Me.Controls.Add(Me.txtSet2)
        Me.Controls.Add(Me.txtSet1)
        Me.Controls.Add(Me.lblKey)
        Me.Controls.Add(Me.txtUserName)
        Me.Controls.Add(Me.lblUserName)
        Me.Controls.Add(Me.lblRegister)
        Me.Controls.Add(Me.lblUsesRemaining)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEvaluation"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Imagination Image Map Editor - Evaluation Version"
        Me.ResumeLayout(False)

    End Sub
End Class
