<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingsForm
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
        Me.PathLabel = New System.Windows.Forms.Label()
        Me.PathValue = New System.Windows.Forms.Label()
        Me.ChangeFolderBtn = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'PathLabel
        '
        Me.PathLabel.AutoSize = True
        Me.PathLabel.Location = New System.Drawing.Point(12, 12)
        Me.PathLabel.Name = "PathLabel"
        Me.PathLabel.Size = New System.Drawing.Size(91, 15)
        Me.PathLabel.TabIndex = 0
        Me.PathLabel.Text = "Notes folder:"
        '
        'PathValue
        '
        Me.PathValue.AutoEllipsis = True
        Me.PathValue.Location = New System.Drawing.Point(12, 36)
        Me.PathValue.Name = "PathValue"
        Me.PathValue.Size = New System.Drawing.Size(456, 15)
        Me.PathValue.TabIndex = 1
        '
        'ChangeFolderBtn
        '
        Me.ChangeFolderBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChangeFolderBtn.Location = New System.Drawing.Point(12, 62)
        Me.ChangeFolderBtn.Name = "ChangeFolderBtn"
        Me.ChangeFolderBtn.Size = New System.Drawing.Size(155, 23)
        Me.ChangeFolderBtn.TabIndex = 2
        Me.ChangeFolderBtn.Text = "Change folder"
        Me.ChangeFolderBtn.UseVisualStyleBackColor = True
        '
        'SettingsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(480, 97)
        Me.Controls.Add(Me.ChangeFolderBtn)
        Me.Controls.Add(Me.PathValue)
        Me.Controls.Add(Me.PathLabel)
        Me.Font = New System.Drawing.Font("Cascadia Code", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "SettingsForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PathLabel As Label
    Friend WithEvents PathValue As Label
    Friend WithEvents ChangeFolderBtn As Button
End Class
