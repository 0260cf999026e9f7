' Stand-in for FirstNote's updater, which is not part of this project: it shows that it was
' started, and ends. It installs nothing.
Imports Microsoft.VisualBasic

Module Updater
    Sub Main()
        MsgBox("The FirstNote updater was started. This stand-in installs nothing.", MsgBoxStyle.Information, "FirstNote Updater")
    End Sub
End Module
