Partial Class aboutform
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents email As System.Windows.Forms.LinkLabel
    Friend WithEvents website As System.Windows.Forms.LinkLabel
    Friend WithEvents logo As System.Windows.Forms.PictureBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(aboutform))
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.email = New System.Windows.Forms.LinkLabel
        Me.website = New System.Windows.Forms.LinkLabel
        Me.logo = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.AutoSize = False
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(16, 64)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(312, 144)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.Text = "The Excellenator v1.00" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "This program al" & _
        "lows you to append two or more " & Chr(13) & Chr(10) & "excel files. The out" & _
        "put will be the concatenation " & Chr(13) & Chr(10) & "of all files you have l" & _
        "isted in specified directory. " & Chr(13) & Chr(10) & "It will take data from e" & _
        "ach of the first worksheets " & Chr(13) & Chr(10) & "in files specified." & _
        Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Suggestions" & _
        " and comments can be emailed to : "
        Me.TextBox1.WordWrap = False
        '
        'email
        '
        Me.email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.email.Location = New System.Drawing.Point(16, 200)
        Me.email.Name = "email"
        Me.email.Size = New System.Drawing.Size(160, 16)
        Me.email.TabIndex = 1
        Me.email.TabStop = True
        Me.email.Text = "excellenator@softvendor.example"
        Me.email.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'website
        '
        Me.website.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.website.Location = New System.Drawing.Point(16, 216)
        Me.website.Name = "website"
        Me.website.Size = New System.Drawing.Size(120, 16)
        Me.website.TabIndex = 2
        Me.website.TabStop = True
        Me.website.Text = "www.softvendor.example"
        Me.website.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'logo
        '
        Me.logo.Image = CType(resources.GetObject("logo.Image"), System.Drawing.Image)
        Me.logo.Location = New System.Drawing.Point(152, 8)
        Me.logo.Name = "logo"
        Me.logo.Size = New System.Drawing.Size(54, 54)
        Me.logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.logo.TabIndex = 3
        Me.logo.TabStop = False
        '
        'aboutform
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(338, 239)
        Me.Controls.Add(Me.logo)
        Me.Controls.Add(Me.website)
        Me.Controls.Add(Me.email)
        Me.Controls.Add(Me.TextBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "aboutform"
        Me.Text = "About Excellenator v1.00"
        Me.ResumeLayout(False)

    End Sub

End Class
