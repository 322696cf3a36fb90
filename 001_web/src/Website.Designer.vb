<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Website
	Inherits System.Windows.Forms.Form

	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Website))
		Me.PictureBox1 = New System.Windows.Forms.PictureBox
		Me.Splitter1 = New System.Windows.Forms.Splitter
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.Button1 = New System.Windows.Forms.Button
		Me.Splitter2 = New System.Windows.Forms.Splitter
		Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel1.SuspendLayout()
		Me.SuspendLayout()
		'
		'PictureBox1
		'
		Me.PictureBox1.BackColor = System.Drawing.Color.White
		Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
		Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
		Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(618, 122)
		Me.PictureBox1.TabIndex = 0
		Me.PictureBox1.TabStop = False
		'
		'Splitter1
		'
		Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
		Me.Splitter1.Location = New System.Drawing.Point(0, 122)
		Me.Splitter1.Name = "Splitter1"
		Me.Splitter1.Size = New System.Drawing.Size(618, 3)
		Me.Splitter1.TabIndex = 1
		Me.Splitter1.TabStop = False
		'
		'Panel1
		'
		Me.Panel1.Controls.Add(Me.Button1)
		Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.Panel1.Location = New System.Drawing.Point(0, 409)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(618, 51)
		Me.Panel1.TabIndex = 2
		'
		'Button1
		'
		Me.Button1.BackColor = System.Drawing.Color.WhiteSmoke
		Me.Button1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button1.Location = New System.Drawing.Point(266, 16)
		Me.Button1.Name = "Button1"
		Me.Button1.Size = New System.Drawing.Size(75, 23)
		Me.Button1.TabIndex = 0
		Me.Button1.Text = "Close"
		Me.Button1.UseVisualStyleBackColor = False
		'
		'Splitter2
		'
		Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.Splitter2.Location = New System.Drawing.Point(0, 406)
		Me.Splitter2.Name = "Splitter2"
		Me.Splitter2.Size = New System.Drawing.Size(618, 3)
		Me.Splitter2.TabIndex = 3
		Me.Splitter2.TabStop = False
		'
		'WebBrowser1
		'
		Me.WebBrowser1.AllowNavigation = False
		Me.WebBrowser1.AllowWebBrowserDrop = False
		Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.WebBrowser1.IsWebBrowserContextMenuEnabled = False
		Me.WebBrowser1.Location = New System.Drawing.Point(0, 125)
		Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
		Me.WebBrowser1.Name = "WebBrowser1"
		Me.WebBrowser1.ScriptErrorsSuppressed = True
		Me.WebBrowser1.Size = New System.Drawing.Size(618, 281)
		Me.WebBrowser1.TabIndex = 4
		Me.WebBrowser1.WebBrowserShortcutsEnabled = False
		'
		'Website
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
		Me.BackColor = System.Drawing.Color.Firebrick
		Me.ClientSize = New System.Drawing.Size(618, 460)
		Me.Controls.Add(Me.WebBrowser1)
		Me.Controls.Add(Me.Splitter2)
		Me.Controls.Add(Me.Panel1)
		Me.Controls.Add(Me.Splitter1)
		Me.Controls.Add(Me.PictureBox1)
		Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.ControlLightLight
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Website"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Website design"
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Panel1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
	Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
	Friend WithEvents Button1 As System.Windows.Forms.Button

End Class
