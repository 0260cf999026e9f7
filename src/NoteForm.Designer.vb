<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NoteForm
    Inherits System.Windows.Forms.Form

    'Form écrase la méthode Dispose pour nettoyer la liste des composants.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NoteForm))
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.ScriptBox = New FastColoredTextBoxNS.FastColoredTextBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveNoteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FirstNoteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyRichTextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyScriptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToggleTopMostWindowInFirstPlanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScriptSyntaxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CSharpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HTMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.XMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SQLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PHPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LuaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToggleScriptBoxWithPictureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveScriptBoxAndPlaceAPictureBoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemovePictureBoxAndPlaceAScriptBoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlaceAScriptBoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlaceAPictureBoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        CType(Me.ScriptBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1.ForeColor = System.Drawing.Color.White
        Me.RichTextBox1.Location = New System.Drawing.Point(12, 80)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(737, 396)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
        '
        'ScriptBox
        '
        Me.ScriptBox.AutoCompleteBracketsList = New Char() {Global.Microsoft.VisualBasic.ChrW(40), Global.Microsoft.VisualBasic.ChrW(41), Global.Microsoft.VisualBasic.ChrW(123), Global.Microsoft.VisualBasic.ChrW(125), Global.Microsoft.VisualBasic.ChrW(91), Global.Microsoft.VisualBasic.ChrW(93), Global.Microsoft.VisualBasic.ChrW(34), Global.Microsoft.VisualBasic.ChrW(34), Global.Microsoft.VisualBasic.ChrW(39), Global.Microsoft.VisualBasic.ChrW(39)}
        Me.ScriptBox.AutoIndentCharsPatterns = "" & Global.Microsoft.VisualBasic.vbCrLf & "^\s*[\w\.\(\)]+\s*(?<range>=)\s*(?<range>.+)" & Global.Microsoft.VisualBasic.vbCrLf
        Me.ScriptBox.AutoScrollMinSize = New System.Drawing.Size(128, 16)
        Me.ScriptBox.BackBrush = Nothing
        Me.ScriptBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.ScriptBox.CharHeight = 16
        Me.ScriptBox.CharWidth = 9
        Me.ScriptBox.CommentPrefix = "'"
        Me.ScriptBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ScriptBox.DisabledColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.ScriptBox.Font = New System.Drawing.Font("Cascadia Code SemiBold", 10.75!, System.Drawing.FontStyle.Bold)
        Me.ScriptBox.ForeColor = System.Drawing.Color.White
        Me.ScriptBox.IndentBackColor = System.Drawing.Color.Transparent
        Me.ScriptBox.IsReplaceMode = False
        Me.ScriptBox.Language = FastColoredTextBoxNS.Language.VB
        Me.ScriptBox.LeftBracket = Global.Microsoft.VisualBasic.ChrW(40)
        Me.ScriptBox.Location = New System.Drawing.Point(12, 476)
        Me.ScriptBox.Name = "ScriptBox"
        Me.ScriptBox.Paddings = New System.Windows.Forms.Padding(0)
        Me.ScriptBox.RightBracket = Global.Microsoft.VisualBasic.ChrW(41)
        Me.ScriptBox.SelectionColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ScriptBox.ServiceColors = CType(resources.GetObject("ScriptBox.ServiceColors"), FastColoredTextBoxNS.ServiceColors)
        Me.ScriptBox.ServiceLinesColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.ScriptBox.Size = New System.Drawing.Size(737, 355)
        Me.ScriptBox.TabIndex = 1
        Me.ScriptBox.Text = "script here"
        Me.ScriptBox.Visible = False
        Me.ScriptBox.Zoom = 100
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.MenuStrip1.Font = New System.Drawing.Font("Cascadia Code", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.FirstNoteToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(761, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveNoteToolStripMenuItem, Me.QuitToolStripMenuItem})
        Me.FileToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'SaveNoteToolStripMenuItem
        '
        Me.SaveNoteToolStripMenuItem.Image = My.Resources.Resources.sauvegarder
        Me.SaveNoteToolStripMenuItem.Name = "SaveNoteToolStripMenuItem"
        Me.SaveNoteToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.SaveNoteToolStripMenuItem.Text = "Save Note ()"
        '
        'QuitToolStripMenuItem
        '
        Me.QuitToolStripMenuItem.Image = My.Resources.Resources.croix
        Me.QuitToolStripMenuItem.Name = "QuitToolStripMenuItem"
        Me.QuitToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.QuitToolStripMenuItem.Text = "Quit"
        '
        'FirstNoteToolStripMenuItem
        '
        Me.FirstNoteToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyRichTextToolStripMenuItem, Me.CopyScriptToolStripMenuItem, Me.ToggleTopMostWindowInFirstPlanToolStripMenuItem, Me.ScriptSyntaxToolStripMenuItem, Me.ToggleScriptBoxWithPictureToolStripMenuItem, Me.PlaceAScriptBoxToolStripMenuItem, Me.PlaceAPictureBoxToolStripMenuItem})
        Me.FirstNoteToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.FirstNoteToolStripMenuItem.Name = "FirstNoteToolStripMenuItem"
        Me.FirstNoteToolStripMenuItem.Size = New System.Drawing.Size(83, 20)
        Me.FirstNoteToolStripMenuItem.Text = "FirstNote"
        '
        'CopyRichTextToolStripMenuItem
        '
        Me.CopyRichTextToolStripMenuItem.Image = My.Resources.Resources.copie
        Me.CopyRichTextToolStripMenuItem.Name = "CopyRichTextToolStripMenuItem"
        Me.CopyRichTextToolStripMenuItem.Size = New System.Drawing.Size(335, 22)
        Me.CopyRichTextToolStripMenuItem.Text = "Copy Rich Text (F2)"
        '
        'CopyScriptToolStripMenuItem
        '
        Me.CopyScriptToolStripMenuItem.Image = My.Resources.Resources.programmation
        Me.CopyScriptToolStripMenuItem.Name = "CopyScriptToolStripMenuItem"
        Me.CopyScriptToolStripMenuItem.Size = New System.Drawing.Size(335, 22)
        Me.CopyScriptToolStripMenuItem.Text = "Copy Script (F3)"
        '
        'ToggleTopMostWindowInFirstPlanToolStripMenuItem
        '
        Me.ToggleTopMostWindowInFirstPlanToolStripMenuItem.Image = My.Resources.Resources.maximiser
        Me.ToggleTopMostWindowInFirstPlanToolStripMenuItem.Name = "ToggleTopMostWindowInFirstPlanToolStripMenuItem"
        Me.ToggleTopMostWindowInFirstPlanToolStripMenuItem.Size = New System.Drawing.Size(335, 22)
        Me.ToggleTopMostWindowInFirstPlanToolStripMenuItem.Text = "Toggle TopMost (Window in first plan)"
        '
        'ScriptSyntaxToolStripMenuItem
        '
        Me.ScriptSyntaxToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CSharpToolStripMenuItem, Me.VBToolStripMenuItem, Me.HTMLToolStripMenuItem, Me.XMLToolStripMenuItem, Me.SQLToolStripMenuItem, Me.PHPToolStripMenuItem, Me.JSToolStripMenuItem, Me.LuaToolStripMenuItem})
        Me.ScriptSyntaxToolStripMenuItem.Image = CType(resources.GetObject("ScriptSyntaxToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ScriptSyntaxToolStripMenuItem.Name = "ScriptSyntaxToolStripMenuItem"
        Me.ScriptSyntaxToolStripMenuItem.Size = New System.Drawing.Size(335, 22)
        Me.ScriptSyntaxToolStripMenuItem.Text = "Script Syntax"
        '
        'CSharpToolStripMenuItem
        '
        Me.CSharpToolStripMenuItem.Image = CType(resources.GetObject("CSharpToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CSharpToolStripMenuItem.Name = "CSharpToolStripMenuItem"
        Me.CSharpToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.CSharpToolStripMenuItem.Text = "CSharp"
        '
        'VBToolStripMenuItem
        '
        Me.VBToolStripMenuItem.Image = CType(resources.GetObject("VBToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VBToolStripMenuItem.Name = "VBToolStripMenuItem"
        Me.VBToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.VBToolStripMenuItem.Text = "VB"
        '
        'HTMLToolStripMenuItem
        '
        Me.HTMLToolStripMenuItem.Image = CType(resources.GetObject("HTMLToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HTMLToolStripMenuItem.Name = "HTMLToolStripMenuItem"
        Me.HTMLToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.HTMLToolStripMenuItem.Text = "HTML"
        '
        'XMLToolStripMenuItem
        '
        Me.XMLToolStripMenuItem.Image = My.Resources.Resources.angle_droit
        Me.XMLToolStripMenuItem.Name = "XMLToolStripMenuItem"
        Me.XMLToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.XMLToolStripMenuItem.Text = "XML"
        '
        'SQLToolStripMenuItem
        '
        Me.SQLToolStripMenuItem.Image = My.Resources.Resources.angle_droit
        Me.SQLToolStripMenuItem.Name = "SQLToolStripMenuItem"
        Me.SQLToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.SQLToolStripMenuItem.Text = "SQL"
        '
        'PHPToolStripMenuItem
        '
        Me.PHPToolStripMenuItem.Image = CType(resources.GetObject("PHPToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PHPToolStripMenuItem.Name = "PHPToolStripMenuItem"
        Me.PHPToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.PHPToolStripMenuItem.Text = "PHP"
        '
        'JSToolStripMenuItem
        '
        Me.JSToolStripMenuItem.Image = CType(resources.GetObject("JSToolStripMenuItem.Image"), System.Drawing.Image)
        Me.JSToolStripMenuItem.Name = "JSToolStripMenuItem"
        Me.JSToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.JSToolStripMenuItem.Text = "JS"
        '
        'LuaToolStripMenuItem
        '
        Me.LuaToolStripMenuItem.Image = CType(resources.GetObject("LuaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LuaToolStripMenuItem.Name = "LuaToolStripMenuItem"
        Me.LuaToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.LuaToolStripMenuItem.Text = "Lua"
        '
        'ToggleScriptBoxWithPictureToolStripMenuItem
        '
        Me.ToggleScriptBoxWithPictureToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoveScriptBoxAndPlaceAPictureBoxToolStripMenuItem, Me.RemovePictureBoxAndPlaceAScriptBoxToolStripMenuItem})
        Me.ToggleScriptBoxWithPictureToolStripMenuItem.Image = My.Resources.Resources.image
        Me.ToggleScriptBoxWithPictureToolStripMenuItem.Name = "ToggleScriptBoxWithPictureToolStripMenuItem"
        Me.ToggleScriptBoxWithPictureToolStripMenuItem.Size = New System.Drawing.Size(335, 22)
        Me.ToggleScriptBoxWithPictureToolStripMenuItem.Text = "Toggle Script Box and Picture Box"
        '
        'RemoveScriptBoxAndPlaceAPictureBoxToolStripMenuItem
        '
        Me.RemoveScriptBoxAndPlaceAPictureBoxToolStripMenuItem.Image = My.Resources.Resources.angle_droit
        Me.RemoveScriptBoxAndPlaceAPictureBoxToolStripMenuItem.Name = "RemoveScriptBoxAndPlaceAPictureBoxToolStripMenuItem"
        Me.RemoveScriptBoxAndPlaceAPictureBoxToolStripMenuItem.Size = New System.Drawing.Size(363, 22)
        Me.RemoveScriptBoxAndPlaceAPictureBoxToolStripMenuItem.Text = "Remove Script Box and place a picture box"
        '
        'RemovePictureBoxAndPlaceAScriptBoxToolStripMenuItem
        '
        Me.RemovePictureBoxAndPlaceAScriptBoxToolStripMenuItem.Image = My.Resources.Resources.angle_droit
        Me.RemovePictureBoxAndPlaceAScriptBoxToolStripMenuItem.Name = "RemovePictureBoxAndPlaceAScriptBoxToolStripMenuItem"
        Me.RemovePictureBoxAndPlaceAScriptBoxToolStripMenuItem.Size = New System.Drawing.Size(363, 22)
        Me.RemovePictureBoxAndPlaceAScriptBoxToolStripMenuItem.Text = "Remove Picture Box and place a script box"
        '
        'PlaceAScriptBoxToolStripMenuItem
        '
        Me.PlaceAScriptBoxToolStripMenuItem.Name = "PlaceAScriptBoxToolStripMenuItem"
        Me.PlaceAScriptBoxToolStripMenuItem.Size = New System.Drawing.Size(335, 22)
        Me.PlaceAScriptBoxToolStripMenuItem.Text = "Place a Script Box"
        '
        'PlaceAPictureBoxToolStripMenuItem
        '
        Me.PlaceAPictureBoxToolStripMenuItem.Name = "PlaceAPictureBoxToolStripMenuItem"
        Me.PlaceAPictureBoxToolStripMenuItem.Size = New System.Drawing.Size(335, 22)
        Me.PlaceAPictureBoxToolStripMenuItem.Text = "Place a Picture Box"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Font = New System.Drawing.Font("Calibri", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.White
        Me.TextBox1.Location = New System.Drawing.Point(12, 28)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(737, 46)
        Me.TextBox1.TabIndex = 3
        Me.TextBox1.Text = "title"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.image_gallery
        Me.PictureBox1.Location = New System.Drawing.Point(11, 474)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(576, 357)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'Button1
        '
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(593, 746)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(155, 23)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Select an image"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.ComboBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBox1.ForeColor = System.Drawing.Color.White
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Tile", "Center", "Stretch", "Zoom", "Auto"})
        Me.ComboBox1.Location = New System.Drawing.Point(593, 778)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBox1.Size = New System.Drawing.Size(155, 23)
        Me.ComboBox1.TabIndex = 6
        Me.ComboBox1.Text = "Size Mode"
        Me.ComboBox1.Visible = False
        '
        'NoteForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(761, 843)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.ScriptBox)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Cascadia Code", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "NoteForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Note"
        CType(Me.ScriptBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RichTextBox1 As RichTextBox
    Friend WithEvents ScriptBox As FastColoredTextBoxNS.FastColoredTextBox
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents SaveNoteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents QuitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FirstNoteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CopyRichTextToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CopyScriptToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToggleTopMostWindowInFirstPlanToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ScriptSyntaxToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CSharpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VBToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HTMLToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents XMLToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SQLToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PHPToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JSToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LuaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToggleScriptBoxWithPictureToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RemoveScriptBoxAndPlaceAPictureBoxToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RemovePictureBoxAndPlaceAScriptBoxToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Button1 As Button
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents PlaceAScriptBoxToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PlaceAPictureBoxToolStripMenuItem As ToolStripMenuItem
End Class
