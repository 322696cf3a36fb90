Partial Class Submit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Splitter3 As System.Windows.Forms.Splitter
    Friend WithEvents AxWebBrowser1 As AxSHDocVw.AxWebBrowser
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Submit))
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Splitter3 = New System.Windows.Forms.Splitter
        Me.AxWebBrowser1 = New AxSHDocVw.AxWebBrowser
        CType(Me.AxWebBrowser1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.Color.White
        Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RichTextBox1.Location = New System.Drawing.Point(0, 0)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(586, 128)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = resources.GetString("RichTextBox1.Text")
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 128)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(586, 1)
        Me.Splitter1.TabIndex = 1
        Me.Splitter1.TabStop = False
        '
        'Splitter2
        '
        Me.Splitter2.Location = New System.Drawing.Point(0, 129)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(1, 351)
        Me.Splitter2.TabIndex = 14
        Me.Splitter2.TabStop = False
        '
        'ListBox1
        '
        Me.ListBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.ListBox1.Items.AddRange(New Object() {"Ezilon Search", "Linksgiving", "0pn", "A1 Directory Search", "Ajdee", "All Of Maine", "Black Business Planet", "Chubba", "Claymont", "Clear Lead Inc", "Clic Key", "Ct-Info", "Delware Web Sites", "Dir Space.Com", "Duker Search", "Embassy World", "Find Maine", "Galaxy", "Gne Directory", "Go Guides", "Hedir", "Homepageseek", "Homerweb", "Hot Launch", "Hot Lava", "Hot Vs Not", "Info Zona", "Jayde", "Joe Ant", "Kawt", "Knowledge Finder", "Listings U.S.A. ", "Maine Search.Net", "Max Ban's", "Metro Jersey", "Metropark", "Montana Web!", "My Search Engine", "Net Zoning", "Objects Search", "Ohana Online", "Ohio Biz", "One Big Directory", "Open Directory Project", "Open Grid", "Pegasus", "Play City", "Really Big Search", "Rolist", "Search Hippo", "Search San Diego", "Search Turtle", "Seek-N-Pick", "Sertchy", "Shazee", "Sight Quest", "Surf Gopher", "Surf Junkie", "The Alphabet Directory", "Tygo", "Uquick", "Virgils.Biz", "Web Cactus", "Web Savvy", "World Wide Web Directory Project", "Wise Nut", "Google", "Msn", "Link Center", "Info Tiger", "Net Search", "Exactseek", "National Directory", "Alexa", "Splat Search", "Scrubtheweb", "Yahoo!", "Ultimate Web Search"})
        Me.ListBox1.Location = New System.Drawing.Point(1, 129)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(151, 342)
        Me.ListBox1.TabIndex = 17
        '
        'Splitter3
        '
        Me.Splitter3.Location = New System.Drawing.Point(152, 129)
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.Size = New System.Drawing.Size(1, 351)
        Me.Splitter3.TabIndex = 18
        Me.Splitter3.TabStop = False
        '
        'AxWebBrowser1
        '
        Me.AxWebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxWebBrowser1.Enabled = True
        Me.AxWebBrowser1.Location = New System.Drawing.Point(153, 129)
        Me.AxWebBrowser1.OcxState = CType(resources.GetObject("AxWebBrowser1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWebBrowser1.Size = New System.Drawing.Size(433, 351)
        Me.AxWebBrowser1.TabIndex = 20
        '
        'Submit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.Color.Firebrick
        Me.ClientSize = New System.Drawing.Size(586, 480)
        Me.Controls.Add(Me.AxWebBrowser1)
        Me.Controls.Add(Me.Splitter3)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Splitter2)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Submit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manual Website Submission"
        CType(Me.AxWebBrowser1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
