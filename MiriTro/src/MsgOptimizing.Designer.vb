<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MsgOptimizing
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.Message = New System.Windows.Forms.Label()
		Me.Box = New System.Windows.Forms.GroupBox()
		Me.Status = New System.Windows.Forms.Label()
		Me.Title = New System.Windows.Forms.Label()
		Me.picture = New System.Windows.Forms.PictureBox()
		Me.Progress = New MiriTro.scProgressBar()
		Me.Box.SuspendLayout()
		CType(Me.picture, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Message
		'
		Me.Message.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Message.Location = New System.Drawing.Point(67, 30)
		Me.Message.Name = "Message"
		Me.Message.Size = New System.Drawing.Size(294, 42)
		Me.Message.TabIndex = 1
		Me.Message.Text = "Computing optimal settings based on selection."
		Me.Message.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Box
		'
		Me.Box.BackColor = System.Drawing.Color.CornflowerBlue
		Me.Box.Controls.Add(Me.Status)
		Me.Box.Controls.Add(Me.Message)
		Me.Box.Controls.Add(Me.Title)
		Me.Box.Controls.Add(Me.picture)
		Me.Box.Location = New System.Drawing.Point(0, -6)
		Me.Box.Name = "Box"
		Me.Box.Size = New System.Drawing.Size(367, 101)
		Me.Box.TabIndex = 4
		Me.Box.TabStop = False
		'
		'Status
		'
		Me.Status.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Status.ForeColor = System.Drawing.Color.White
		Me.Status.Location = New System.Drawing.Point(6, 72)
		Me.Status.Name = "Status"
		Me.Status.Size = New System.Drawing.Size(355, 20)
		Me.Status.TabIndex = 1
		Me.Status.Text = "Maximum Transmission Unit: 1456"
		Me.Status.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Title
		'
		Me.Title.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Title.Location = New System.Drawing.Point(67, 14)
		Me.Title.Name = "Title"
		Me.Title.Size = New System.Drawing.Size(294, 16)
		Me.Title.TabIndex = 4
		Me.Title.Text = "Optimizing connection..."
		'
		'picture
		'
		Me.picture.Image = My.Resources.Resources.info_48
		Me.picture.Location = New System.Drawing.Point(6, 13)
		Me.picture.Name = "picture"
		Me.picture.Size = New System.Drawing.Size(47, 48)
		Me.picture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picture.TabIndex = 0
		Me.picture.TabStop = False
		'
		'Progress
		'
		Me.Progress.BackColor = System.Drawing.Color.Gainsboro
		Me.Progress.FillColor1 = System.Drawing.Color.Yellow
		Me.Progress.FillColor2 = System.Drawing.Color.DarkOrange
		Me.Progress.Location = New System.Drawing.Point(2, 99)
		Me.Progress.Name = "Progress"
		Me.Progress.Size = New System.Drawing.Size(362, 26)
		Me.Progress.TabIndex = 5
		Me.Progress.Value = 10
		'
		'MsgOptimizing
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.Silver
		Me.ClientSize = New System.Drawing.Size(367, 130)
		Me.ControlBox = False
		Me.Controls.Add(Me.Progress)
		Me.Controls.Add(Me.Box)
		Me.DoubleBuffered = True
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "MsgOptimizing"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.TopMost = True
		Me.Box.ResumeLayout(False)
		Me.Box.PerformLayout()
		CType(Me.picture, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picture As System.Windows.Forms.PictureBox
    Friend WithEvents Message As System.Windows.Forms.Label
    Friend WithEvents Box As System.Windows.Forms.GroupBox
    Friend WithEvents Title As System.Windows.Forms.Label
    Friend WithEvents Progress As scProgressBar
    Friend WithEvents Status As System.Windows.Forms.Label
End Class
