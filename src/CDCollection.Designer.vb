<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CDCollection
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.AddButton = New System.Windows.Forms.Button
        Me.SearchButton = New System.Windows.Forms.Button
        Me.ClearButton = New System.Windows.Forms.Button
        Me.ExitButton = New System.Windows.Forms.Button
        Me.IDLabel = New System.Windows.Forms.Label
        Me.ArtistLabel = New System.Windows.Forms.Label
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.IDTextBox = New System.Windows.Forms.TextBox
        Me.ArtistTextBox = New System.Windows.Forms.TextBox
        Me.TitleTextBox = New System.Windows.Forms.TextBox
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.HelpMainMenu = New System.Windows.Forms.MenuItem
        Me.InstructMenuItem = New System.Windows.Forms.MenuItem
        Me.SuspendLayout()
        '
        'AddButton
        '
        Me.AddButton.Location = New System.Drawing.Point(16, 96)
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(96, 23)
        Me.AddButton.TabIndex = 6
        Me.AddButton.Text = "A&dd CD"
        '
        'SearchButton
        '
        Me.SearchButton.Location = New System.Drawing.Point(128, 96)
        Me.SearchButton.Name = "SearchButton"
        Me.SearchButton.Size = New System.Drawing.Size(96, 23)
        Me.SearchButton.TabIndex = 7
        Me.SearchButton.Text = "&Search By ID"
        '
        'ClearButton
        '
        Me.ClearButton.Location = New System.Drawing.Point(240, 96)
        Me.ClearButton.Name = "ClearButton"
        Me.ClearButton.Size = New System.Drawing.Size(96, 23)
        Me.ClearButton.TabIndex = 8
        Me.ClearButton.Text = "&Clear Screen"
        '
        'ExitButton
        '
        Me.ExitButton.Location = New System.Drawing.Point(352, 96)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(96, 23)
        Me.ExitButton.TabIndex = 9
        Me.ExitButton.Text = "E&xit"
        '
        'IDLabel
        '
        Me.IDLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IDLabel.Location = New System.Drawing.Point(16, 16)
        Me.IDLabel.Name = "IDLabel"
        Me.IDLabel.Size = New System.Drawing.Size(80, 24)
        Me.IDLabel.TabIndex = 0
        Me.IDLabel.Text = "CD ID:"
        Me.IDLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ArtistLabel
        '
        Me.ArtistLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ArtistLabel.Location = New System.Drawing.Point(200, 16)
        Me.ArtistLabel.Name = "ArtistLabel"
        Me.ArtistLabel.Size = New System.Drawing.Size(64, 24)
        Me.ArtistLabel.TabIndex = 2
        Me.ArtistLabel.Text = "Artist:"
        Me.ArtistLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TitleLabel
        '
        Me.TitleLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(16, 56)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(80, 24)
        Me.TitleLabel.TabIndex = 4
        Me.TitleLabel.Text = "Title:"
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IDTextBox
        '
        Me.IDTextBox.Location = New System.Drawing.Point(104, 16)
        Me.IDTextBox.Name = "IDTextBox"
        Me.IDTextBox.Size = New System.Drawing.Size(96, 20)
        Me.IDTextBox.TabIndex = 1
        Me.IDTextBox.Text = ""
        '
        'ArtistTextBox
        '
        Me.ArtistTextBox.Location = New System.Drawing.Point(272, 16)
        Me.ArtistTextBox.Name = "ArtistTextBox"
        Me.ArtistTextBox.Size = New System.Drawing.Size(176, 20)
        Me.ArtistTextBox.TabIndex = 3
        Me.ArtistTextBox.Text = ""
        '
        'TitleTextBox
        '
        Me.TitleTextBox.Location = New System.Drawing.Point(104, 56)
        Me.TitleTextBox.Name = "TitleTextBox"
        Me.TitleTextBox.Size = New System.Drawing.Size(344, 20)
        Me.TitleTextBox.TabIndex = 5
        Me.TitleTextBox.Text = ""
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.HelpMainMenu})
        '
        'HelpMainMenu
        '
        Me.HelpMainMenu.Index = 0
        Me.HelpMainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.InstructMenuItem})
        Me.HelpMainMenu.Shortcut = System.Windows.Forms.Shortcut.CtrlH
        Me.HelpMainMenu.ShowShortcut = False
        Me.HelpMainMenu.Text = "&Help"
        '
        'InstructMenuItem
        '
        Me.InstructMenuItem.Index = 0
        Me.InstructMenuItem.Shortcut = System.Windows.Forms.Shortcut.CtrlI
        Me.InstructMenuItem.Text = "&Instructions"
        '
        'CDCollection
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(464, 134)
        Me.Controls.Add(Me.TitleTextBox)
        Me.Controls.Add(Me.ArtistTextBox)
        Me.Controls.Add(Me.IDTextBox)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.ArtistLabel)
        Me.Controls.Add(Me.IDLabel)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.ClearButton)
        Me.Controls.Add(Me.SearchButton)
        Me.Controls.Add(Me.AddButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "CDCollection"
        Me.Text = "Sam's CD Collection"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents SearchButton As System.Windows.Forms.Button
    Friend WithEvents ClearButton As System.Windows.Forms.Button
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents IDLabel As System.Windows.Forms.Label
    Friend WithEvents ArtistLabel As System.Windows.Forms.Label
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents IDTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ArtistTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TitleTextBox As System.Windows.Forms.TextBox
    Public WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents HelpMainMenu As System.Windows.Forms.MenuItem
    Friend WithEvents InstructMenuItem As System.Windows.Forms.MenuItem

End Class
