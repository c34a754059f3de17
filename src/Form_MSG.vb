''' <summary>
''' The message that FORMAT MEM shows once the device has acknowledged the format; OK closes it.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_MSG
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The controls exist only after InitializeComponent has run, so it must come first here.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Friend WithEvents Label_MSG As System.Windows.Forms.Label
    ''' <summary>
    ''' Its DialogResult of OK, together with AcceptButton, lets a click or the Enter key close the
    ''' modal dialog with OK.
    ''' </summary>
    Friend WithEvents Button_OK As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label_MSG = New System.Windows.Forms.Label()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label_MSG
        '
        Me.Label_MSG.Location = New System.Drawing.Point(12, 15)
        Me.Label_MSG.Name = "Label_MSG"
        Me.Label_MSG.Size = New System.Drawing.Size(236, 20)
        Me.Label_MSG.TabIndex = 0
        Me.Label_MSG.Text = "MEMORY FORMATTED"
        Me.Label_MSG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button_OK
        '
        Me.Button_OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button_OK.Location = New System.Drawing.Point(86, 45)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(88, 23)
        Me.Button_OK.TabIndex = 1
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Form_MSG
        '
        Me.AcceptButton = Me.Button_OK
        Me.ClientSize = New System.Drawing.Size(260, 80)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Label_MSG)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_MSG"
        Me.ShowInTaskbar = False
        Me.Text = "MESSAGE"
        Me.ResumeLayout(False)
    End Sub

End Class
