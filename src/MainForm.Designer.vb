<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.FontChangerTimer = New System.Windows.Forms.Timer(Me.components)
        Me.NotesListBox = New System.Windows.Forms.ListBox()
        Me.pathLabel = New System.Windows.Forms.Label()
        Me.VersionValue = New System.Windows.Forms.Label()
        Me.NewestVer = New System.Windows.Forms.Label()
        Me.ReloadBtn = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CreateBtn = New System.Windows.Forms.Button()
        Me.SettingsBtn = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("Microsoft JhengHei UI Light", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(269, 9)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(223, 61)
        Me.TitleLabel.TabIndex = 0
        Me.TitleLabel.Text = "FirstNote"
        '
        'FontChangerTimer
        '
        Me.FontChangerTimer.Enabled = True
        Me.FontChangerTimer.Interval = 1000
        '
        'NotesListBox
        '
        Me.NotesListBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.NotesListBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NotesListBox.Font = New System.Drawing.Font("Cascadia Code", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NotesListBox.ForeColor = System.Drawing.Color.White
        Me.NotesListBox.FormattingEnabled = True
        Me.NotesListBox.ItemHeight = 21
        Me.NotesListBox.Location = New System.Drawing.Point(12, 66)
        Me.NotesListBox.Name = "NotesListBox"
        Me.NotesListBox.Size = New System.Drawing.Size(737, 336)
        Me.NotesListBox.TabIndex = 2
        '
        'pathLabel
        '
        Me.pathLabel.AutoSize = True
        Me.pathLabel.Font = New System.Drawing.Font("Cascadia Code", 1.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pathLabel.Location = New System.Drawing.Point(12, 400)
        Me.pathLabel.Name = "pathLabel"
        Me.pathLabel.Size = New System.Drawing.Size(11, 2)
        Me.pathLabel.TabIndex = 4
        Me.pathLabel.Text = "pathlabel"
        '
        'VersionValue
        '
        Me.VersionValue.AutoSize = True
        Me.VersionValue.Location = New System.Drawing.Point(12, 9)
        Me.VersionValue.Name = "VersionValue"
        Me.VersionValue.Size = New System.Drawing.Size(43, 15)
        Me.VersionValue.TabIndex = 6
        Me.VersionValue.Text = "Label1"
        '
        'NewestVer
        '
        Me.NewestVer.AutoSize = True
        Me.NewestVer.Location = New System.Drawing.Point(12, 24)
        Me.NewestVer.Name = "NewestVer"
        Me.NewestVer.Size = New System.Drawing.Size(43, 15)
        Me.NewestVer.TabIndex = 7
        Me.NewestVer.Text = "Label1"
        Me.NewestVer.Visible = False
        '
        'ReloadBtn
        '
        Me.ReloadBtn.BackgroundImage = My.Resources.Resources.reload
        Me.ReloadBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ReloadBtn.Cursor = System.Windows.Forms.Cursors.Default
        Me.ReloadBtn.FlatAppearance.BorderSize = 0
        Me.ReloadBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ReloadBtn.Location = New System.Drawing.Point(643, 411)
        Me.ReloadBtn.Name = "ReloadBtn"
        Me.ReloadBtn.Size = New System.Drawing.Size(50, 50)
        Me.ReloadBtn.TabIndex = 8
        Me.ReloadBtn.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(68, 411)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(50, 50)
        Me.Button1.TabIndex = 5
        Me.Button1.UseVisualStyleBackColor = True
        '
        'CreateBtn
        '
        Me.CreateBtn.BackgroundImage = My.Resources.Resources.plus
        Me.CreateBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CreateBtn.FlatAppearance.BorderSize = 0
        Me.CreateBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CreateBtn.Location = New System.Drawing.Point(699, 411)
        Me.CreateBtn.Name = "CreateBtn"
        Me.CreateBtn.Size = New System.Drawing.Size(50, 50)
        Me.CreateBtn.TabIndex = 3
        Me.CreateBtn.UseVisualStyleBackColor = True
        '
        'SettingsBtn
        '
        Me.SettingsBtn.BackgroundImage = My.Resources.Resources.reglages
        Me.SettingsBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SettingsBtn.FlatAppearance.BorderSize = 0
        Me.SettingsBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SettingsBtn.Location = New System.Drawing.Point(12, 411)
        Me.SettingsBtn.Name = "SettingsBtn"
        Me.SettingsBtn.Size = New System.Drawing.Size(50, 50)
        Me.SettingsBtn.TabIndex = 1
        Me.SettingsBtn.UseVisualStyleBackColor = True
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(761, 473)
        Me.Controls.Add(Me.ReloadBtn)
        Me.Controls.Add(Me.NewestVer)
        Me.Controls.Add(Me.VersionValue)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.pathLabel)
        Me.Controls.Add(Me.CreateBtn)
        Me.Controls.Add(Me.NotesListBox)
        Me.Controls.Add(Me.SettingsBtn)
        Me.Controls.Add(Me.TitleLabel)
        Me.Font = New System.Drawing.Font("Cascadia Code", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FirstNote"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TitleLabel As Label
    Friend WithEvents FontChangerTimer As Timer
    Friend WithEvents SettingsBtn As Button
    Friend WithEvents NotesListBox As ListBox
    Friend WithEvents CreateBtn As Button
    Friend WithEvents pathLabel As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents VersionValue As Label
    Friend WithEvents NewestVer As Label
    Friend WithEvents ReloadBtn As Button
End Class
