Partial Class excelappdform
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

    Friend WithEvents append As System.Windows.Forms.Button
    Friend WithEvents instruction As System.Windows.Forms.Label
    Friend WithEvents fbd As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents browse As System.Windows.Forms.Button
    Friend WithEvents directory As System.Windows.Forms.TextBox
    Friend WithEvents website As System.Windows.Forms.LinkLabel
    Friend WithEvents clear As System.Windows.Forms.Button
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents help As System.Windows.Forms.MainMenu
    Friend WithEvents about As System.Windows.Forms.MenuItem
    Friend WithEvents usage As System.Windows.Forms.MenuItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(excelappdform))
        Me.append = New System.Windows.Forms.Button()
        Me.instruction = New System.Windows.Forms.Label()
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog()
        Me.browse = New System.Windows.Forms.Button()
        Me.directory = New System.Windows.Forms.TextBox()
        Me.website = New System.Windows.Forms.LinkLabel()
        Me.clear = New System.Windows.Forms.Button()
        Me.help = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.about = New System.Windows.Forms.MenuItem()
        Me.usage = New System.Windows.Forms.MenuItem()
        Me.SuspendLayout()
        '
        'append
        '
        Me.append.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.append.Location = New System.Drawing.Point(312, 8)
        Me.append.Name = "append"
        Me.append.TabIndex = 1
        Me.append.Text = "Append"
        '
        'instruction
        '
        Me.instruction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.instruction.Location = New System.Drawing.Point(8, 8)
        Me.instruction.Name = "instruction"
        Me.instruction.Size = New System.Drawing.Size(296, 16)
        Me.instruction.TabIndex = 2
        Me.instruction.Text = "Enter name of directory with Excel files to append."
        '
        'fbd
        '
        Me.fbd.SelectedPath = "C:\Documents and Settings\Sample User\My Documents"
        '
        'browse
        '
        Me.browse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.browse.Location = New System.Drawing.Point(312, 32)
        Me.browse.Name = "browse"
        Me.browse.TabIndex = 3
        Me.browse.Text = "Browse"
        '
        'directory
        '
        Me.directory.Location = New System.Drawing.Point(8, 32)
        Me.directory.Name = "directory"
        Me.directory.Size = New System.Drawing.Size(296, 20)
        Me.directory.TabIndex = 4
        Me.directory.Text = ""
        '
        'website
        '
        Me.website.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.website.Location = New System.Drawing.Point(112, 60)
        Me.website.Name = "website"
        Me.website.Size = New System.Drawing.Size(120, 16)
        Me.website.TabIndex = 5
        Me.website.TabStop = True
        Me.website.Text = "www.RalvoVel.example"
        Me.website.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'clear
        '
        Me.clear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clear.Location = New System.Drawing.Point(312, 56)
        Me.clear.Name = "clear"
        Me.clear.TabIndex = 6
        Me.clear.Text = "Clear"
        '
        'help
        '
        Me.help.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.about, Me.usage})
        Me.MenuItem1.Text = "Help"
        '
        'about
        '
        Me.about.Index = 0
        Me.about.Text = "About"
        '
        'usage
        '
        Me.usage.Index = 1
        Me.usage.Text = "Usage"
        '
        'excelappdform
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(394, 83)
        Me.Controls.Add(Me.clear)
        Me.Controls.Add(Me.website)
        Me.Controls.Add(Me.directory)
        Me.Controls.Add(Me.browse)
        Me.Controls.Add(Me.instruction)
        Me.Controls.Add(Me.append)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.help
        Me.Name = "excelappdform"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Excellenator v1.00"
        Me.ResumeLayout(False)

    End Sub

End Class
