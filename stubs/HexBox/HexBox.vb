' Stand-in for Be.Windows.Forms (the HexBox control is not served here).
' The box shows the bytes of its ByteProvider a line at a time: the offset, the bytes in hex in
' the casing and groups set, and their characters through the chosen converter. It scrolls,
' shows the selection, sets the caret on a click and finds text or bytes.
Imports System.IO

Namespace Be.Windows.Forms

    Public Enum HexCasing
        Upper
        Lower
    End Enum

    Public Interface IByteProvider
        ReadOnly Property Length As Long
        Function ReadByte(ByVal index As Long) As Byte
    End Interface

    ''' <summary>Reads the bytes of a file; it keeps the file open until disposed.</summary>
    Public Class DynamicFileByteProvider
        Implements IByteProvider, IDisposable

        Private ReadOnly _stream As FileStream

        Public Sub New(ByVal fileName As String)
            ' This stub opens the file for reading only, sharing it for writing and deleting. The
            ' library's provider built from just a file name opens it for reading and writing, so
            ' changes can be saved to it.
            _stream = New FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite Or FileShare.Delete)
        End Sub

        Public ReadOnly Property Length As Long Implements IByteProvider.Length
            Get
                Return _stream.Length
            End Get
        End Property

        ''' <summary>
        ''' The stub's provider can only report its length and read bytes. The library's
        ''' IByteProvider also writes, inserts and deletes bytes, and tracks changes.
        ''' </summary>
        Public Function ReadByte(ByVal index As Long) As Byte Implements IByteProvider.ReadByte
            _stream.Position = index
            Return CByte(_stream.ReadByte())
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            _stream.Dispose()
        End Sub
    End Class

    Public Interface IByteCharConverter
        Function ToChar(ByVal b As Byte) As Char
    End Interface

    ''' <summary>Printable ASCII shows as itself, every other byte as a dot.</summary>
    Public Class DefaultByteCharConverter
        Implements IByteCharConverter

        Public Function ToChar(ByVal b As Byte) As Char Implements IByteCharConverter.ToChar
            ' Bytes from A0 to FF show as dots in this stub. The library's default converter shows
            ' them as the characters they stand for.
            Return If(b >= &H20 AndAlso b < &H7F, ChrW(b), "."c)
        End Function

        Public Overrides Function ToString() As String
            Return "ANSI (Default)"
        End Function
    End Class

    ''' <summary>Reads each byte as EBCDIC (code page 500); what doesn't print shows as a dot.</summary>
    Public Class EbcdicByteCharProvider
        Implements IByteCharConverter

        Private Shared ReadOnly Ebcdic As System.Text.Encoding = System.Text.Encoding.GetEncoding(500)

        Public Function ToChar(ByVal b As Byte) As Char Implements IByteCharConverter.ToChar
            Dim c As Char = Ebcdic.GetChars(New Byte() {b})(0)
            Return If(Char.IsControl(c), "."c, c)
        End Function

        Public Overrides Function ToString() As String
            Return "EBCDIC (Code Page 500)"
        End Function
    End Class

    Public Enum FindType
        Text
        Hex
    End Enum

    Public Class FindOptions
        Public Property Type As FindType
        Public Property Text As String = ""
        Public Property Hex As Byte() = New Byte() {}
        Public Property MatchCase As Boolean
    End Class

    ''' <summary>
    ''' This stub has no key handling and never changes a byte. The library's box moves the caret
    ''' with the keys and edits bytes through its provider.
    ''' </summary>
    Public Class HexBox
        Inherits Control

        Private ReadOnly _scrollBar As New VScrollBar With {.Dock = DockStyle.Right}
        Private _byteProvider As IByteProvider
        Private _selectionStart As Long
        Private _selectionLength As Long

        Public Property ColumnInfoVisible As Boolean
        Public Property LineInfoVisible As Boolean
        Public Property StringViewVisible As Boolean
        ''' <summary>
        ''' The stub stores this value but never reads it, so it always lays out BytesPerLine bytes
        ''' per line. In the library, a false value lets the box fit as many bytes per line as its
        ''' width holds.
        ''' </summary>
        Public Property UseFixedBytesPerLine As Boolean
        Public Property InfoForeColor As Color = Color.Gray
        Public Property ShadowSelectionColor As Color = Color.FromArgb(100, 60, 188, 255)

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            BackColor = Color.White
            Controls.Add(_scrollBar)
            AddHandler _scrollBar.ValueChanged, Sub() Invalidate()
        End Sub

        Public Property HexCasing As HexCasing
            Get
                Return _hexCasing
            End Get
            Set(ByVal value As HexCasing)
                _hexCasing = value : Invalidate()
            End Set
        End Property
        Private _hexCasing As HexCasing = HexCasing.Upper

        Public Property ByteCharConverter As IByteCharConverter
            Get
                Return _converter
            End Get
            Set(ByVal value As IByteCharConverter)
                _converter = value : Invalidate()
            End Set
        End Property
        Private _converter As IByteCharConverter = New DefaultByteCharConverter

        Public Property BytesPerLine As Integer
            Get
                Return _bytesPerLine
            End Get
            Set(ByVal value As Integer)
                _bytesPerLine = Math.Max(1, value) : UpdateScrollBar()
            End Set
        End Property
        Private _bytesPerLine As Integer = 16

        Public Property GroupSize As Integer
            Get
                Return _groupSize
            End Get
            Set(ByVal value As Integer)
                _groupSize = Math.Max(1, value) : Invalidate()
            End Set
        End Property
        Private _groupSize As Integer = 4

        Public Property GroupSeparatorVisible As Boolean
            Get
                Return _groupSeparatorVisible
            End Get
            Set(ByVal value As Boolean)
                _groupSeparatorVisible = value : Invalidate()
            End Set
        End Property
        Private _groupSeparatorVisible As Boolean

        Public Property VScrollBarVisible As Boolean
            Get
                Return _scrollBar.Visible
            End Get
            Set(ByVal value As Boolean)
                _scrollBar.Visible = value
            End Set
        End Property

        Public Property ByteProvider As IByteProvider
            Get
                Return _byteProvider
            End Get
            Set(ByVal value As IByteProvider)
                _byteProvider = value
                _selectionStart = 0 : _selectionLength = 0
                UpdateScrollBar()
            End Set
        End Property

        Public Property SelectionStart As Long
            Get
                Return _selectionStart
            End Get
            Set(ByVal value As Long)
                _selectionStart = value : ScrollToSelection()
            End Set
        End Property

        Public Property SelectionLength As Long
            Get
                Return _selectionLength
            End Get
            Set(ByVal value As Long)
                _selectionLength = value : Invalidate()
            End Set
        End Property

        Public Function CanSelectAll() As Boolean
            Return Enabled AndAlso _byteProvider IsNot Nothing
        End Function

        ''' <summary>
        ''' Looks for the text or bytes of the options from the caret (the end of the selection) on,
        ''' selects what it finds and gives back its index, or -1 when there is none.
        ''' </summary>
        Public Function Find(ByVal options As FindOptions) As Long
            If _byteProvider Is Nothing Then Return -1
            Dim pattern As Byte() = If(options.Type = FindType.Hex, options.Hex, System.Text.Encoding.Default.GetBytes(options.Text))
            ' With an empty pattern this stub simply gives -1. The library throws
            ' ArgumentException for options that are not valid, and its Find can also give -2 when
            ' a search is aborted.
            If pattern.Length = 0 Then Return -1
            For index As Long = _selectionStart + _selectionLength To _byteProvider.Length - pattern.Length
                Dim found As Boolean = True
                For i As Integer = 0 To pattern.Length - 1
                    Dim a As Byte = _byteProvider.ReadByte(index + i), b As Byte = pattern(i)
                    If options.Type = FindType.Text AndAlso Not options.MatchCase Then a = LowerAscii(a) : b = LowerAscii(b)
                    If a <> b Then found = False : Exit For
                Next
                If found Then
                    SelectionStart = index
                    SelectionLength = pattern.Length
                    Return index
                End If
            Next
            Return -1
        End Function

        Private Shared Function LowerAscii(ByVal b As Byte) As Byte
            Return If(b >= AscW("A"c) AndAlso b <= AscW("Z"c), CByte(b + 32), b)
        End Function

        Private ReadOnly Property LineHeight As Integer
            Get
                Return Font.Height
            End Get
        End Property

        Private ReadOnly Property VisibleLines As Integer
            Get
                Return Math.Max(1, ClientSize.Height \ LineHeight - If(ColumnInfoVisible, 1, 0))
            End Get
        End Property

        Private ReadOnly Property LineCount As Long
            Get
                Return If(_byteProvider Is Nothing, 0, (_byteProvider.Length + _bytesPerLine - 1) \ _bytesPerLine)
            End Get
        End Property

        Private Sub UpdateScrollBar()
            _scrollBar.Minimum = 0
            _scrollBar.LargeChange = VisibleLines
            _scrollBar.Maximum = CInt(Math.Max(0, LineCount - 1))
            If _scrollBar.Value > _scrollBar.Maximum Then _scrollBar.Value = _scrollBar.Maximum
            Invalidate()
        End Sub

        Private Sub ScrollToSelection()
            Dim line As Long = _selectionStart \ _bytesPerLine
            If line < _scrollBar.Value Then
                _scrollBar.Value = CInt(line)
            ElseIf line >= _scrollBar.Value + VisibleLines Then
                _scrollBar.Value = CInt(Math.Min(_scrollBar.Maximum, line - VisibleLines + 1))
            End If
            Invalidate()
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            UpdateScrollBar()
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            _scrollBar.Value = Math.Max(0, Math.Min(_scrollBar.Maximum, _scrollBar.Value - Math.Sign(e.Delta) * 3))
        End Sub

        ''' <summary>The text column each byte of a line starts at, in the hex view.</summary>
        Private Function HexColumn(ByVal i As Integer) As Integer
            Return If(LineInfoVisible, 10, 0) + i * 3 + If(_groupSeparatorVisible, (i \ _groupSize) * 2, 0)
        End Function

        Private Function StringColumn(ByVal i As Integer) As Integer
            Return HexColumn(_bytesPerLine) + 2 + i
        End Function

        Private Function CharWidth(ByVal g As Graphics) As Single
            Return g.MeasureString("0000000000", Font, PointF.Empty, StringFormat.GenericTypographic).Width / 10
        End Function

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            If _byteProvider Is Nothing Then Return
            Dim w As Single
            Using g As Graphics = CreateGraphics()
                w = CharWidth(g)
            End Using
            Dim row As Integer = e.Y \ LineHeight - If(ColumnInfoVisible, 1, 0)
            Dim column As Integer = CInt(Math.Floor(e.X / w))
            For i As Integer = _bytesPerLine - 1 To 0 Step -1
                If row >= 0 AndAlso (column >= HexColumn(i) AndAlso column < HexColumn(i) + 2 OrElse StringViewVisible AndAlso column = StringColumn(i)) Then
                    Dim index As Long = (_scrollBar.Value + row) * CLng(_bytesPerLine) + i
                    If index < _byteProvider.Length Then _selectionStart = index : _selectionLength = 0 : Invalidate()
                    Return
                End If
            Next
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim w As Single = CharWidth(g)
            Dim format As String = If(_hexCasing = HexCasing.Lower, "x2", "X2")
            Using textBrush As New SolidBrush(ForeColor), infoBrush As New SolidBrush(InfoForeColor), selectionBrush As New SolidBrush(ShadowSelectionColor)
                Dim y As Integer = 0
                If ColumnInfoVisible Then
                    For i As Integer = 0 To _bytesPerLine - 1
                        g.DrawString(i.ToString(format), Font, infoBrush, HexColumn(i) * w, y, StringFormat.GenericTypographic)
                    Next
                    y += LineHeight
                End If
                If _byteProvider Is Nothing Then Return
                For line As Long = _scrollBar.Value To Math.Min(LineCount, _scrollBar.Value + VisibleLines + 1) - 1
                    If LineInfoVisible Then g.DrawString((line * _bytesPerLine).ToString(If(_hexCasing = HexCasing.Lower, "x8", "X8")), Font, infoBrush, 0, y, StringFormat.GenericTypographic)
                    For i As Integer = 0 To _bytesPerLine - 1
                        Dim index As Long = line * _bytesPerLine + i
                        If index >= _byteProvider.Length Then Exit For
                        Dim b As Byte = _byteProvider.ReadByte(index)
                        If index >= _selectionStart AndAlso index < _selectionStart + _selectionLength Then
                            g.FillRectangle(selectionBrush, HexColumn(i) * w, y, 2 * w, LineHeight)
                            If StringViewVisible Then g.FillRectangle(selectionBrush, StringColumn(i) * w, y, w, LineHeight)
                        ElseIf index = _selectionStart AndAlso Focused Then
                            g.DrawLine(Pens.Black, HexColumn(i) * w, y, HexColumn(i) * w, y + LineHeight)
                        End If
                        g.DrawString(b.ToString(format), Font, textBrush, HexColumn(i) * w, y, StringFormat.GenericTypographic)
                        If StringViewVisible Then g.DrawString(_converter.ToChar(b).ToString(), Font, textBrush, StringColumn(i) * w, y, StringFormat.GenericTypographic)
                    Next
                    y += LineHeight
                Next
            End Using
        End Sub
    End Class
End Namespace
