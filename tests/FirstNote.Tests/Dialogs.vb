Imports System.Reflection

''' <summary>
''' Answers, in order, the message boxes and dialogs that a test's action raises under Mono, and
''' keeps the texts of the message boxes. An answer is a button's text, or the path that a folder
''' or file dialog picks; a message box with no answer left is answered OK.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    Private ReadOnly answers As Queue(Of String)
    Private ReadOnly answered As New HashSet(Of Form)
    Private WithEvents Ticker As New Timer With {.Interval = 50, .Enabled = True}

    Public Sub New(ParamArray answers As String())
        Me.answers = New Queue(Of String)(answers)
    End Sub

    Private Sub Ticker_Tick(sender As Object, e As EventArgs) Handles Ticker.Tick
        For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not open.Visible OrElse answered.Contains(open) Then Continue For
            Dim reply As String = If(answers.Count > 0, answers.Peek(), "OK")
            Select Case open.GetType().Name
                Case "MessageBoxForm"
                    Texts.Add(CStr(Field(open, "msgbox_text")))
                    Dim button As Button = open.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = reply)
                    If button Is Nothing Then open.Close() Else button.PerformClick()
                Case "DialogForm"
                    Dim dialog As Object = Field(open, "owner")
                    If TypeOf dialog Is FolderBrowserDialog Then
                        DirectCast(dialog, FolderBrowserDialog).SelectedPath = reply
                    Else
                        DirectCast(dialog, FileDialog).FileName = reply
                    End If
                    open.DialogResult = If(reply = "Cancel", DialogResult.Cancel, DialogResult.OK)
                Case Else
                    Continue For
            End Select
            answered.Add(open)
            If answers.Count > 0 Then answers.Dequeue()
        Next
    End Sub

    Private Shared Function Field(target As Object, name As String) As Object
        Dim type As Type = target.GetType()
        While type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance) Is Nothing
            type = type.BaseType
        End While
        Return type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Dispose()
    End Sub
End Class
