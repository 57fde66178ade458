Option Strict Off
Option Explicit On
Partial Class form20
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents Button1 As System.Windows.Forms.Button
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.Button1 = New System.Windows.Forms.Button
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Text = "Shoot Object!"
		Me.ClientSize = New System.Drawing.Size(278, 289)
		Me.Location = New System.Drawing.Point(13, 71)
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ControlBox = True
		Me.Enabled = True
		Me.KeyPreview = False
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = True
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "Form20"
		Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Button1.Text = "Start Again!"
		Me.Button1.BackColor = System.Drawing.SystemColors.Control
		Me.Button1.Enabled = True
		Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button1.Visible = True
		Me.Button1.Size = New System.Drawing.Size(97, 47)
		Me.Button1.Location = New System.Drawing.Point(104, 136)
		Me.Button1.TabIndex = 2
		Me.Button1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Standard
		Me.Button1.TabStop = True
		Me.Button1.Name = "Button1"
		Me.Label1.Text = "Label1"
		Me.Label1.Size = New System.Drawing.Size(20, 20)
		Me.Label1.Location = New System.Drawing.Point(128, 232)
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Enabled = True
		Me.Label1.UseMnemonic = True
		Me.Label1.Visible = True
		Me.Label1.AutoSize = False
		Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label1.TabIndex = 1
		Me.Label1.Name = "Label1"
		Me.Label2.Text = "Label2"
		Me.Label2.Size = New System.Drawing.Size(24, 37)
		Me.Label2.Location = New System.Drawing.Point(160, 232)
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Enabled = True
		Me.Label2.UseMnemonic = True
		Me.Label2.Visible = True
		Me.Label2.AutoSize = False
		Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label2.TabIndex = 0
		Me.Label2.Name = "Label2"
		Me.Controls.Add(Button1)
		Me.Controls.Add(Label1)
		Me.Controls.Add(Label2)
	End Sub
#End Region 
End Class
