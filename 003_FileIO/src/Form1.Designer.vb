Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	'Überschreibungen werden für den Windows Form Designer verwendet.

	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Erforderlich für den Windows Form-Designer.
	Private components As System.ComponentModel.IContainer

	'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
	'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
	'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
	Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
	Friend WithEvents btnReadOld As System.Windows.Forms.Button
	Friend WithEvents btnReadNew As System.Windows.Forms.Button
	Friend WithEvents txtTimeOld As System.Windows.Forms.TextBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents txtTimeNew As System.Windows.Forms.TextBox
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.TextBox1 = New System.Windows.Forms.TextBox
		Me.btnReadOld = New System.Windows.Forms.Button
		Me.btnReadNew = New System.Windows.Forms.Button
		Me.txtTimeOld = New System.Windows.Forms.TextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.txtTimeNew = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		'
		'TextBox1
		'
		Me.TextBox1.Location = New System.Drawing.Point(8, 8)
		Me.TextBox1.Multiline = True
		Me.TextBox1.Name = "TextBox1"
		Me.TextBox1.Size = New System.Drawing.Size(320, 120)
		Me.TextBox1.TabIndex = 0
		Me.TextBox1.Text = ""
		'
		'btnReadOld
		'
		Me.btnReadOld.Location = New System.Drawing.Point(344, 8)
		Me.btnReadOld.Name = "btnReadOld"
		Me.btnReadOld.Size = New System.Drawing.Size(104, 48)
		Me.btnReadOld.TabIndex = 1
		Me.btnReadOld.Text = "InputString()"
		'
		'btnReadNew
		'
		Me.btnReadNew.Location = New System.Drawing.Point(344, 72)
		Me.btnReadNew.Name = "btnReadNew"
		Me.btnReadNew.Size = New System.Drawing.Size(104, 48)
		Me.btnReadNew.TabIndex = 2
		Me.btnReadNew.Text = "StreamReader()"
		'
		'txtTimeOld
		'
		Me.txtTimeOld.Location = New System.Drawing.Point(544, 24)
		Me.txtTimeOld.Name = "txtTimeOld"
		Me.txtTimeOld.TabIndex = 3
		Me.txtTimeOld.Text = ""
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(472, 24)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(64, 16)
		Me.Label1.TabIndex = 4
		Me.Label1.Text = "Zeit:"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtTimeNew
		'
		Me.txtTimeNew.Location = New System.Drawing.Point(544, 80)
		Me.txtTimeNew.Name = "txtTimeNew"
		Me.txtTimeNew.TabIndex = 3
		Me.txtTimeNew.Text = ""
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(472, 80)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(64, 16)
		Me.Label2.TabIndex = 4
		Me.Label2.Text = "Zeit:"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Form1
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(696, 142)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.txtTimeOld)
		Me.Controls.Add(Me.btnReadNew)
		Me.Controls.Add(Me.btnReadOld)
		Me.Controls.Add(Me.TextBox1)
		Me.Controls.Add(Me.txtTimeNew)
		Me.Controls.Add(Me.Label2)
		Me.Name = "Form1"
		Me.Text = "Form1"
		Me.ResumeLayout(False)

	End Sub
End Class
