' Stand-in for FastColoredTextBoxNS (the FastColoredTextBox control is not served here).
' A RichTextBox that takes the properties the frmMain designer sets, raises TextChanged with the
' changed range, colours what Range.SetStyle's patterns match and offers autocomplete items.
Imports System.Text.RegularExpressions

Namespace FastColoredTextBoxNS

    Public Class FastColoredTextBox
        Inherits RichTextBox

        Private _highlighting As Boolean
        Friend Styled As Boolean() = New Boolean() {}
        ''' <summary>Line index to the folding pattern that opens or closes a block there.</summary>
        Public ReadOnly FoldingMarkers As New Dictionary(Of Integer, String)

        Public Shadows Event TextChanged As EventHandler(Of TextChangedEventArgs)

        Public Property AutoScrollMinSize As Size
        Public Property BackBrush As Brush
        Public Property CommentPrefix As String
        Public Property DisabledColor As Color
        Public Property IsReplaceMode As Boolean
        Public Property LeftBracket As Char
        Public Property RightBracket As Char
        Public Property LeftBracket2 As Char
        Public Property RightBracket2 As Char
        Public Property Paddings As Padding
        ''' <summary>The colour of the selection highlight, as the editor names it.</summary>
        Public Shadows Property SelectionColor As Color

        Public Sub New()
            AcceptsTab = True
            DetectUrls = False
        End Sub

        ''' <summary>Setting the text replaces all of it, with the box's own font.</summary>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                _replacing = True
                MyBase.Text = value
                _replacing = False
            End Set
        End Property
        Private _replacing As Boolean
        Private _lastText As String = ""
        ''' <summary>The font style each character shows in, so the font is only set where it changes.</summary>
        Private _fontStyles As FontStyle() = New FontStyle() {}

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            If _highlighting Then Return
            ' The changed range runs over the whole lines between what stayed the same at the
            ' start and what stayed the same at the end.
            Dim text As String = MyBase.Text
            Dim prefix As Integer = 0, suffix As Integer = 0
            If Not _replacing Then
                While prefix < text.Length AndAlso prefix < _lastText.Length AndAlso text(prefix) = _lastText(prefix)
                    prefix += 1
                End While
                While suffix < text.Length - prefix AndAlso suffix < _lastText.Length - prefix AndAlso text(text.Length - 1 - suffix) = _lastText(_lastText.Length - 1 - suffix)
                    suffix += 1
                End While
            End If
            ' Typed or appended text takes the font of the character before it.
            Dim kept As FontStyle() = _fontStyles
            _fontStyles = Enumerable.Repeat(If(prefix > 0, kept(prefix - 1), FontStyle.Regular), text.Length).ToArray()
            Array.Copy(kept, 0, _fontStyles, 0, prefix)
            Array.Copy(kept, kept.Length - suffix, _fontStyles, text.Length - suffix, suffix)
            _lastText = text
            Dim first As Integer = If(prefix = 0, 0, text.LastIndexOf(ControlChars.Lf, prefix - 1) + 1)
            Dim last As Integer = text.IndexOf(ControlChars.Lf, text.Length - suffix)
            If last < 0 Then last = text.Length
            ReDim Styled(text.Length - 1)
            RaiseEvent TextChanged(Me, New TextChangedEventArgs(New Range(Me, first, last - first)))
        End Sub

        ''' <summary>Gives the characters from start on the style's colours and font style.</summary>
        Friend Sub PaintRange(ByVal start As Integer, ByVal length As Integer, ByVal style As TextStyle)
            Dim keepStart As Integer = SelectionStart, keepLength As Integer = SelectionLength
            _highlighting = True
            Try
                [Select](start, length)
                Dim wanted As FontStyle = If(style Is Nothing, FontStyle.Regular, style.FontStyle)
                Dim fontChanges As Boolean = False
                For i As Integer = start To start + length - 1
                    If _fontStyles(i) <> wanted Then fontChanges = True : _fontStyles(i) = wanted
                Next
                If fontChanges Then SelectionFont = New Font(Font, wanted)
                If style Is Nothing Then
                    MyBase.SelectionColor = ForeColor
                    SelectionBackColor = BackColor
                Else
                    If TypeOf style.ForeBrush Is SolidBrush Then MyBase.SelectionColor = CType(style.ForeBrush, SolidBrush).Color
                    If TypeOf style.BackgroundBrush Is SolidBrush Then SelectionBackColor = CType(style.BackgroundBrush, SolidBrush).Color
                End If
                [Select](keepStart, keepLength)
            Finally
                _highlighting = False
            End Try
        End Sub
    End Class

    Public MustInherit Class Style
    End Class

    Public Class TextStyle
        Inherits Style

        Public ReadOnly ForeBrush As Brush
        Public ReadOnly BackgroundBrush As Brush
        Public ReadOnly FontStyle As FontStyle

        Public Sub New(ByVal foreBrush As Brush, ByVal backgroundBrush As Brush, ByVal fontStyle As FontStyle)
            Me.ForeBrush = foreBrush
            Me.BackgroundBrush = backgroundBrush
            Me.FontStyle = fontStyle
        End Sub
    End Class

    Public Class MarkerStyle
        Inherits TextStyle

        Public Sub New(ByVal backgroundBrush As Brush)
            MyBase.New(Nothing, backgroundBrush, FontStyle.Regular)
        End Sub
    End Class

    Public Class TextChangedEventArgs
        Inherits EventArgs

        Public ReadOnly Property ChangedRange As Range

        Public Sub New(ByVal changedRange As Range)
            Me.ChangedRange = changedRange
        End Sub
    End Class

    ''' <summary>A stretch of the box's text, from Start, Length characters long.</summary>
    Public Class Range
        Private ReadOnly _box As FastColoredTextBox
        Public ReadOnly Start As Integer
        Public ReadOnly Length As Integer

        Public Sub New(ByVal box As FastColoredTextBox, ByVal start As Integer, ByVal length As Integer)
            _box = box
            Me.Start = start
            Me.Length = length
        End Sub

        Public ReadOnly Property Text As String
            Get
                Return _box.Text.Substring(Start, Length)
            End Get
        End Property

        ''' <summary>Takes the styles off the range: its text shows in the box's own colour and font.</summary>
        Public Sub ClearStyle(ByVal ParamArray styles As Style())
            If Length = 0 Then Return
            _box.PaintRange(Start, Length, Nothing)
            For i As Integer = Start To Math.Min(Start + Length, _box.Styled.Length) - 1
                _box.Styled(i) = False
            Next
        End Sub

        Public Sub SetStyle(ByVal style As Style, ByVal regexPattern As String)
            SetStyle(style, regexPattern, RegexOptions.None)
        End Sub

        ''' <summary>
        ''' Shows each text the pattern matches in the style. A character styled since the last
        ''' ClearStyle keeps its first style; matches of empty text are passed over.
        ''' </summary>
        Public Sub SetStyle(ByVal style As Style, ByVal regexPattern As String, ByVal options As RegexOptions)
            Dim text As String = Me.Text
            For Each m As Match In Regex.Matches(text, regexPattern, options)
                Dim i As Integer = m.Index
                While i < m.Index + m.Length
                    Dim runStart As Integer = i
                    While i < m.Index + m.Length AndAlso Not _box.Styled(Start + i)
                        _box.Styled(Start + i) = True
                        i += 1
                    End While
                    If i > runStart Then _box.PaintRange(Start + runStart, i - runStart, CType(style, TextStyle))
                    i += 1
                End While
            Next
        End Sub

        Public Sub ClearFoldingMarkers()
            _box.FoldingMarkers.Clear()
        End Sub

        ''' <summary>Marks each line of the range where the start or the finish pattern matches.</summary>
        Public Sub SetFoldingMarkers(ByVal startFoldingPattern As String, ByVal finishFoldingPattern As String)
            Dim firstLine As Integer = _box.GetLineFromCharIndex(Start)
            Dim lines As String() = Text.Split(ControlChars.Lf)
            For i As Integer = 0 To lines.Length - 1
                If Regex.IsMatch(lines(i), startFoldingPattern) Then
                    _box.FoldingMarkers(firstLine + i) = startFoldingPattern
                ElseIf Regex.IsMatch(lines(i), finishFoldingPattern) Then
                    _box.FoldingMarkers(firstLine + i) = finishFoldingPattern
                End If
            Next
        End Sub
    End Class

    ''' <summary>
    ''' Pops up the items that start with the word being typed, once it is MinFragmentLength long;
    ''' the chosen item takes the place of that word.
    ''' </summary>
    Public Class AutocompleteMenu
        Inherits ContextMenuStrip

        Private ReadOnly _box As FastColoredTextBox
        Public Property MinFragmentLength As Integer = 2
        Public Shadows ReadOnly Property Items As New AutocompleteItems

        Public Sub New(ByVal box As FastColoredTextBox)
            _box = box
            AddHandler box.KeyUp, AddressOf OnBoxKeyUp
        End Sub

        Private Function Fragment() As String
            Return Regex.Match(_box.Text.Substring(0, _box.SelectionStart), "\w*$").Value
        End Function

        Private Sub OnBoxKeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)
            If Not Char.IsLetterOrDigit(ChrW(e.KeyValue)) Then Return
            Dim word As String = Fragment()
            MyBase.Items.Clear()
            If word.Length < MinFragmentLength Then Close() : Return
            For Each item As String In Items.List
                If item.StartsWith(word, StringComparison.OrdinalIgnoreCase) AndAlso item <> word Then
                    MyBase.Items.Add(item, Nothing, AddressOf OnItemClick)
                End If
            Next
            If MyBase.Items.Count = 0 Then Close() : Return
            Dim caret As Point = _box.GetPositionFromCharIndex(_box.SelectionStart)
            Show(_box, New Point(caret.X, caret.Y + _box.Font.Height))
        End Sub

        Private Sub OnItemClick(ByVal sender As Object, ByVal e As EventArgs)
            Dim word As String = Fragment()
            _box.Select(_box.SelectionStart - word.Length, word.Length)
            _box.SelectedText = CType(sender, ToolStripItem).Text
        End Sub
    End Class

    Public Class AutocompleteItems
        Friend List As New List(Of String)

        Public Sub SetAutocompleteItems(ByVal items As IEnumerable(Of String))
            List = New List(Of String)(items)
        End Sub
    End Class
End Namespace
