' Stand-in for the FastColoredTextBox code editor control (namespace FastColoredTextBoxNS),
' written for this program. It holds only the members the program uses: a plain WinForms text
' box does the editing, the designer settings are kept, and DoAutoIndent re-indents XML/HTML
' by tag nesting (FormHome.IndentXML). There is no syntax colouring.

Namespace Global.FastColoredTextBoxNS

    ''' <summary>
    ''' Language of the text. Only XML changes behaviour (DoAutoIndent); the rest are kept.
    ''' </summary>
    Public Enum Language
        Custom
        SQL
        PHP
        XML
    End Enum

    Public Enum BracketsHighlightStrategy
        Strategy1
        Strategy2
    End Enum

    ''' <summary>
    ''' Colours of the editor's service elements. The designers only assign it from their
    ''' resources.
    ''' </summary>
    <Serializable()>
    Public Class ServiceColors
    End Class

    Public MustInherit Class Style
    End Class

    ''' <summary>
    ''' A text colouring style. It is only created and kept; nothing draws with it.
    ''' </summary>
    Public Class TextStyle
        Inherits Style

        Public ReadOnly Property ForeBrush As Brush
        Public ReadOnly Property BackBrush As Brush
        Public ReadOnly Property FontStyle As FontStyle

        Public Sub New(foreBrush As Brush, backBrush As Brush, fontStyle As FontStyle)
            Me.ForeBrush = foreBrush
            Me.BackBrush = backBrush
            Me.FontStyle = fontStyle
        End Sub
    End Class

    ''' <summary>
    ''' Code editor control. A multiline TextBox filling the control does the editing; Text,
    ''' ReadOnly, WordWrap, SelectAll and the selection go to it, and its TextChanged is raised
    ''' as this control's TextChanged, so data binding on "Text" works. Font and Cursor reach it
    ''' as ambient properties, BorderStyle is the control's own border and Paddings the space
    ''' around the text box. The other designer settings are only kept.
    ''' </summary>
    Public Class FastColoredTextBox
        Inherits UserControl
        Implements System.ComponentModel.ISupportInitialize

        Private WithEvents Box As New TextBox With {
            .Multiline = True,
            .AcceptsTab = True,
            .AcceptsReturn = True,
            .HideSelection = False,
            .BorderStyle = BorderStyle.None,
            .ScrollBars = ScrollBars.Vertical,
            .Dock = DockStyle.Fill
        }

        Public Sub New()
            ' The space left by Paddings shows the control's back colour, so it starts as the
            ' text box's.
            MyBase.BackColor = SystemColors.Window
            Controls.Add(Box)
        End Sub

        ' Nothing here depends on the order of the designer's settings.
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        <System.ComponentModel.Browsable(True), System.ComponentModel.Bindable(True)>
        Public Overrides Property Text As String
            Get
                Return Box.Text
            End Get
            Set(value As String)
                Box.Text = value
            End Set
        End Property

        Private Sub Box_TextChanged(sender As Object, e As EventArgs) Handles Box.TextChanged
            OnTextChanged(e)
        End Sub

        Public Property [ReadOnly] As Boolean
            Get
                Return Box.ReadOnly
            End Get
            Set(value As Boolean)
                Box.ReadOnly = value
            End Set
        End Property

        Public Property WordWrap As Boolean
            Get
                Return Box.WordWrap
            End Get
            Set(value As Boolean)
                Box.WordWrap = value
                Box.ScrollBars = If(value, ScrollBars.Vertical, ScrollBars.Both)
            End Set
        End Property

        Public Overrides Property BackColor As Color
            Get
                Return MyBase.BackColor
            End Get
            Set(value As Color)
                MyBase.BackColor = value
                Box.BackColor = value
            End Set
        End Property

        Public Property Paddings As Padding
            Get
                Return Padding
            End Get
            Set(value As Padding)
                Padding = value
            End Set
        End Property

        Public Sub SelectAll()
            Box.SelectAll()
        End Sub

        ' Kept only: this box has no colouring, bracket help, folding lines, line numbers, zoom or
        ' indenting while typing.
        Public Property AllowSeveralTextStyleDrawing As Boolean
        Public Property AutoCompleteBrackets As Boolean
        Public Property AutoCompleteBracketsList As Char()
        Public Property AutoIndentCharsPatterns As String = ""
        Public Property BackBrush As Brush
        Public Property BracketsHighlightStrategy As BracketsHighlightStrategy
        Public Property CharHeight As Integer
        Public Property CharWidth As Integer
        Public Property CommentPrefix As String
        Public Property DescriptionFile As String = ""
        Public Property DisabledColor As Color
        Public Property IsReplaceMode As Boolean
        Public Property Language As Language
        Public Property LeftBracket As Char
        Public Property RightBracket As Char
        Public Property LeftBracket2 As Char
        Public Property RightBracket2 As Char
        Public Property SelectionColor As Color
        Public Property ServiceColors As ServiceColors
        Public Property ShowFoldingLines As Boolean
        Public Property ShowLineNumbers As Boolean = True
        Public Property TextAreaBorderColor As Color
        Public Property Zoom As Integer = 100
        Public Property AutoIndent As Boolean
        Public Property AutoIndentExistingLines As Boolean

        ''' <summary>
        ''' Re-indents the lines the selection touches. For Language.XML each line's leading
        ''' white space becomes one tab per level of XML/HTML tag nesting; other languages are
        ''' left as they are. The lines after the selection are not changed, and the selection
        ''' then covers the re-indented lines.
        ''' </summary>
        Public Sub DoAutoIndent()
            If Language <> FastColoredTextBoxNS.Language.XML Then Return

            Dim selStart = Box.SelectionStart
            Dim selEnd = selStart + Box.SelectionLength
            ' Each piece keeps its own line break ("\r\n" or "\n").
            Dim pieces = System.Text.RegularExpressions.Regex.Split(Box.Text, "(?<=\n)")
            Dim indenter As New TagIndenter
            Dim result As New System.Text.StringBuilder
            Dim offset = 0
            Dim newStart = -1
            Dim newEnd = 0
            For Each piece In pieces
                Dim body = piece.TrimEnd(ControlChars.Cr, ControlChars.Lf)
                Dim lineBreak = piece.Substring(body.Length)
                Dim level = indenter.NextLine(body)
                If offset <= selEnd AndAlso offset + body.Length >= selStart Then
                    If newStart < 0 Then newStart = result.Length
                    body = body.TrimStart(" "c, ControlChars.Tab)
                    If body <> "" Then body = New String(ControlChars.Tab, level) & body
                    result.Append(body)
                    newEnd = result.Length
                Else
                    result.Append(body)
                End If
                result.Append(lineBreak)
                offset += piece.Length
            Next
            Box.Text = result.ToString
            If newStart >= 0 Then Box.Select(newStart, newEnd - newStart)
        End Sub

        ''' <summary>
        ''' Follows the tag nesting line by line. Opening tags add a level and closing tags take
        ''' one away; self-closing tags, void HTML elements (with or without a closing tag),
        ''' comments, &lt;? ?&gt; and &lt;! &gt; change nothing. Quoted attribute values may
        ''' hold "&gt;". A tag that goes on over several lines indents its further lines one
        ''' level deeper.
        ''' </summary>
        Private Class TagIndenter
            Private Shared ReadOnly VoidElements As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
                "area", "base", "br", "col", "embed", "hr", "img", "input", "link", "meta", "param", "source", "track", "wbr"}

            Private Enum ScanState
                Text
                Tag
                Comment
                Special
            End Enum

            Private State As ScanState = ScanState.Text
            Private Depth As Integer = 0
            Private TagName As String = ""
            Private TagClosing As Boolean
            Private Quote As Char = Nothing
            Private LastChar As Char
            Private SpecialEnd As String = ">"

            ''' <summary>
            ''' Reads one line and returns its indent level: the depth before its first content,
            ''' after any closing tags that start the line.
            ''' </summary>
            Public Function NextLine(line As String) As Integer
                Dim level = -1
                If State = ScanState.Tag OrElse State = ScanState.Special Then
                    level = Depth + 1
                ElseIf State = ScanState.Comment Then
                    level = Depth
                End If

                Dim i = 0
                While i < line.Length
                    Dim c = line(i)
                    Select Case State
                        Case ScanState.Text
                            If c = "<"c AndAlso i + 1 < line.Length Then
                                Dim n = line(i + 1)
                                If String.CompareOrdinal(line, i, "<!--", 0, 4) = 0 Then
                                    If level < 0 Then level = Depth
                                    State = ScanState.Comment
                                    i += 4
                                    Continue While
                                ElseIf n = "?"c OrElse n = "!"c Then
                                    If level < 0 Then level = Depth
                                    State = ScanState.Special
                                    SpecialEnd = If(n = "?"c, "?>", ">")
                                    i += 2
                                    Continue While
                                ElseIf n = "/"c AndAlso i + 2 < line.Length AndAlso Char.IsLetter(line(i + 2)) Then
                                    ' A closing tag leaves the line's level open, so the line
                                    ' starts at the depth after it.
                                    TagClosing = True
                                    i = ReadTagName(line, i + 2)
                                    Continue While
                                ElseIf Char.IsLetter(n) Then
                                    If level < 0 Then level = Depth
                                    TagClosing = False
                                    i = ReadTagName(line, i + 1)
                                    Continue While
                                End If
                            End If
                            If level < 0 AndAlso Not Char.IsWhiteSpace(c) Then level = Depth
                            i += 1

                        Case ScanState.Tag
                            If Quote <> Nothing Then
                                If c = Quote Then Quote = Nothing
                            ElseIf c = """"c OrElse c = "'"c Then
                                Quote = c
                            ElseIf c = ">"c Then
                                If VoidElements.Contains(TagName) Then
                                    ' <br>, <input ...> and a stray </br> change nothing.
                                ElseIf TagClosing Then
                                    If Depth > 0 Then Depth -= 1
                                ElseIf LastChar <> "/"c Then
                                    Depth += 1
                                End If
                                State = ScanState.Text
                            End If
                            If Not Char.IsWhiteSpace(c) Then LastChar = c
                            i += 1

                        Case ScanState.Comment
                            If String.CompareOrdinal(line, i, "-->", 0, 3) = 0 Then
                                State = ScanState.Text
                                i += 3
                            Else
                                i += 1
                            End If

                        Case ScanState.Special
                            If String.CompareOrdinal(line, i, SpecialEnd, 0, SpecialEnd.Length) = 0 Then
                                State = ScanState.Text
                                i += SpecialEnd.Length
                            Else
                                i += 1
                            End If
                    End Select
                End While

                If level < 0 Then level = Depth
                Return level
            End Function

            ' Reads the tag name starting at index i and enters the tag; returns the index after
            ' the name.
            Private Function ReadTagName(line As String, i As Integer) As Integer
                Dim s = i
                While i < line.Length AndAlso (Char.IsLetterOrDigit(line(i)) OrElse "-_:.".IndexOf(line(i)) >= 0)
                    i += 1
                End While
                TagName = line.Substring(s, i - s)
                State = ScanState.Tag
                Quote = Nothing
                LastChar = " "c
                Return i
            End Function
        End Class
    End Class

End Namespace
