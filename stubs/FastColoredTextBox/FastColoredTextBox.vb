' Stand-in for the FastColoredTextBox code-editor control (FastColoredTextBoxNS), which no
' registry serves here. A RichTextBox with only the members that FirstNote's NoteForm uses; the
' syntax colours come from the ColorCode.Core package, and Lua from the few rules of LuaLanguage.
Imports System.ComponentModel
Imports ColorCode
Imports ColorCode.Common
Imports ColorCode.Parsing
Imports ColorCode.Styling

Namespace FastColoredTextBoxNS

    Public Enum Language
        CSharp
        VB
        HTML
        XML
        SQL
        PHP
        JS
        Lua
    End Enum

    ''' <summary>
    ''' ServiceColors has no members in this stub, while FastColoredTextBox's own class carries the
    ''' colours of its folding markers.
    ''' </summary>
    <Serializable>
    Public Class ServiceColors
    End Class

    Public Class FastColoredTextBox
        Inherits RichTextBox
        Implements ISupportInitialize

        Private _language As Language
        Private ReadOnly syntaxPainter As New Painter(Me)

        ''' <summary>
        ''' These properties only store what is set; in FastColoredTextBox, Zoom, CharHeight and
        ''' Paddings change how the text is laid out and drawn, while here the RichTextBox draws the
        ''' text as it would anyway.
        ''' </summary>
        Public Property AutoCompleteBracketsList As Char()
        Public Property AutoIndentCharsPatterns As String
        Public Property AutoScrollMinSize As Size
        Public Property BackBrush As Brush
        Public Property CharHeight As Integer
        Public Property CharWidth As Integer
        Public Property CommentPrefix As String
        Public Property DisabledColor As Color
        Public Property IndentBackColor As Color
        Public Property IsReplaceMode As Boolean
        Public Property LeftBracket As Char
        Public Property RightBracket As Char
        Public Property Paddings As Padding
        ''' <summary>The selection's highlight colour; it leaves the colour of the text alone.</summary>
        Public Shadows Property SelectionColor As Color
        Public Property ServiceColors As ServiceColors
        Public Property ServiceLinesColor As Color
        Public Property Zoom As Integer

        ''' <summary>
        ''' Setting Language here recolours the whole text at once with ColorCode's DefaultDark
        ''' colours, not with FastColoredTextBox's own highlighter and styles.
        ''' </summary>
        Public Property Language As Language
            Get
                Return _language
            End Get
            Set(value As Language)
                _language = value
                syntaxPainter.Paint()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            syntaxPainter?.Paint()
        End Sub

        ''' <summary>Colours the box's text by the scopes that ColorCode finds for its Language.</summary>
        Private Class Painter
            Inherits CodeColorizerBase

            Private ReadOnly box As FastColoredTextBox
            Private offset As Integer
            Private painting As Boolean

            Public Sub New(box As FastColoredTextBox)
                MyBase.New(StyleDictionary.DefaultDark, Nothing)
                Me.box = box
            End Sub

            Public Sub Paint()
                If painting Then Return
                painting = True
                Dim start As Integer = box.SelectionStart, length As Integer = box.SelectionLength
                box.SelectAll()
                box.SetTextColour(box.ForeColor)
                offset = 0
                languageParser.Parse(box.Text, Grammar(box.Language), AddressOf Write)
                box.Select(start, length)
                painting = False
            End Sub

            Protected Overrides Sub Write(parsedSourceCode As String, scopes As IList(Of Scope))
                For Each scope As Scope In scopes
                    Colour(scope)
                Next
                offset += parsedSourceCode.Length
            End Sub

            Private Sub Colour(scope As Scope)
                ' ColorCode writes colours as #AARRGGBB, and a few of its own with a stray #.
                Dim hex As String = If(Styles.Contains(scope.Name), Styles(scope.Name).Foreground, "").Replace("#", "")
                If hex.Length = 8 Then
                    box.Select(offset + scope.Index, scope.Length)
                    box.SetTextColour(Color.FromArgb(Convert.ToInt32(hex, 16)))
                End If
                For Each child As Scope In scope.Children
                    Colour(child)
                Next
            End Sub

            Private Shared Function Grammar(chosen As FastColoredTextBoxNS.Language) As ILanguage
                Select Case chosen
                    Case FastColoredTextBoxNS.Language.CSharp : Return Languages.CSharp
                    Case FastColoredTextBoxNS.Language.VB : Return Languages.VbDotNet
                    Case FastColoredTextBoxNS.Language.HTML : Return Languages.Html
                    Case FastColoredTextBoxNS.Language.XML : Return Languages.Xml
                    Case FastColoredTextBoxNS.Language.SQL : Return Languages.Sql
                    Case FastColoredTextBoxNS.Language.PHP : Return Languages.Php
                    Case FastColoredTextBoxNS.Language.JS : Return Languages.JavaScript
                    Case Else : Return LuaLanguage.Instance
                End Select
            End Function
        End Class

        Private Sub SetTextColour(colour As Color)
            MyBase.SelectionColor = colour
        End Sub

        ''' <summary>Lua, which ColorCode lacks: keywords, strings and -- comments.</summary>
        Private Class LuaLanguage
            Implements ILanguage

            Public Shared ReadOnly Instance As New LuaLanguage()

            Public ReadOnly Property Id As String = "lua" Implements ILanguage.Id
            Public ReadOnly Property Name As String = "Lua" Implements ILanguage.Name
            Public ReadOnly Property CssClassName As String = "lua" Implements ILanguage.CssClassName
            Public ReadOnly Property FirstLinePattern As String = Nothing Implements ILanguage.FirstLinePattern
            Public ReadOnly Property Rules As IList(Of LanguageRule) = New List(Of LanguageRule) From {
                New LanguageRule("--[^\r\n]*", New Dictionary(Of Integer, String) From {{0, ScopeName.Comment}}),
                New LanguageRule("""(?:\\.|[^""\\\r\n])*""|'(?:\\.|[^'\\\r\n])*'", New Dictionary(Of Integer, String) From {{0, ScopeName.String}}),
                New LanguageRule("\b(?:and|break|do|else|elseif|end|false|for|function|goto|if|in|local|nil|not|or|repeat|return|then|true|until|while)\b", New Dictionary(Of Integer, String) From {{0, ScopeName.Keyword}})} Implements ILanguage.Rules

            Public Function HasAlias(lang As String) As Boolean Implements ILanguage.HasAlias
                Return False
            End Function
        End Class
    End Class
End Namespace
