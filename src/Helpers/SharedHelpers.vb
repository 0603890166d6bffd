Namespace Helpers
Module SharedHelpers

    ' Define the list of states
    Enum BuildAction
        None
        Build
        Rebuild
        Compile
        Analyze
        Help
    End Enum
    Enum BuildTarget
        Debug
        Release
        All
        Primary
        Secondary
    End Enum

    ''' <summary>
    ''' Opens the page the program names for the target: the about box's website and support links,
    ''' the page the script list is read from, and the update download.
    ''' </summary>
    Public Sub OpenLink(ByVal target As BuildTarget)
        Select Case target
            Case BuildTarget.Primary
                Process.Start(ResourceStrings.ReadEncodedString(825))
            Case BuildTarget.Secondary
                Process.Start(ResourceStrings.ReadEncodedString(971))
            Case BuildTarget.All
                Process.Start(ResourceStrings.ReadEncodedString(1194))
            Case BuildTarget.Release
                Process.Start(ResourceStrings.ReadEncodedString(15073))
        End Select
    End Sub

    ''' <summary>
    ''' The number that stands typed in the box. Mono's NumericUpDown can keep its old Value after
    ''' a single typed change when the button is clicked, so the box takes its text here first.
    ''' </summary>
    Public Function TypedValue(ByVal box As NumericUpDown) As Decimal
        Dim typed As Decimal
        If Decimal.TryParse(box.Text, typed) Then box.Value = Math.Max(box.Minimum, Math.Min(box.Maximum, typed))
        Return box.Value
    End Function

    Public Function JoinSplitParts(ByVal input As String) As String
        ' Regex.Split removes every match of the pattern, and joining with Nothing puts the
        ' remaining pieces back together with no separator.
        Return String.Join(Nothing, System.Text.RegularExpressions.Regex.Split(input, ResourceStrings.ReadEncodedString(20148)))
    End Function

    Public Function FetchLatestVersion()
        Try
            Dim pageHtml As String = DownloadText(ResourceStrings.ReadEncodedString(1194))
            ' The slice starts 15 characters after where the last occurrence of the marker begins.
            Dim titlePart As String = pageHtml.Substring(pageHtml.LastIndexOf(ResourceStrings.ReadEncodedString(20161)) + 15)
            Dim parts As String() = titlePart.Split({">"c})
            ' Element 1 is the text between the first and second ">" of that slice. If there are
            ' fewer than two pieces, or the download returned Nothing, an exception is thrown and
            ' caught below.
            Return JoinSplitParts(parts(1))
        Catch ex As Exception
            ' Any failure returns Nothing: no title is known.
            Return Nothing
        End Try
    End Function

    Public IniFile As New Quick_BSM_Editor_GUI.clsInI.IniReader(Application.StartupPath & ResourceStrings.ReadEncodedString(20284))
    Public ProjectFilePath As String
    Public SelectedScriptPath As String = Nothing
    Public InputFilePath As String = Nothing

    Public Function ReadKeywords() As String
        Dim value As String = IniFile.ReadString(ResourceStrings.ReadEncodedString(17270), ResourceStrings.ReadEncodedString(17283))
        Return value
    End Function


    Public Sub MakeButtonRound(ByVal button As Button)
        ' Make our button a little cooler.
        button.FlatStyle = FlatStyle.Flat
        button.FlatAppearance.BorderSize = 0

        ' Do the first magic stuff.
        Dim outline As New System.Drawing.Drawing2D.GraphicsPath()
        ' The clip ellipse is 2 pixels smaller in each direction. For example, a 100x40 button
        ' gets a 98x38 ellipse.
        outline.AddEllipse(0, 0, button.Width - 2, button.Height - 2)

        ' Set the button's region.
        button.Region = New Region(outline)

        ' Make the background.
        Dim bg As New Bitmap(button.Width, button.Height, Imaging.PixelFormat.Format32bppArgb)
        Dim canvas As Graphics = Graphics.FromImage(bg)
        Dim bounds As New System.Drawing.Rectangle(0, 0, button.Width, button.Height)
        Dim baseBrush As New System.Drawing.Drawing2D.LinearGradientBrush(bounds, Color.FromArgb(134, 179, 209), Color.FromArgb(127, 151, 173), System.Drawing.Drawing2D.LinearGradientMode.Vertical)
        canvas.FillEllipse(baseBrush, New System.Drawing.Rectangle(0, 0, button.Width, button.Height))
        ' The part that changes.
        Dim glowPath As New System.Drawing.Drawing2D.GraphicsPath()
        glowPath.AddEllipse(0, 0, button.Width, button.Height)
        Dim glowBrush As New System.Drawing.Drawing2D.PathGradientBrush(glowPath)
        glowBrush.CenterColor = Color.White
        Dim surroundColors() As Color = {Color.FromArgb(134, 179, 209)}
        glowBrush.SurroundColors = surroundColors
        ' The highlight is inset 6 pixels on each side, is 5 pixels shorter and touches the top.
        ' For example, a 100x40 button gets an 88x35 highlight at (6,0).
        canvas.FillEllipse(glowBrush, New System.Drawing.Rectangle(6, 0, button.Width - 12, button.Height - 5))
        button.BackgroundImage = bg
        ' The region and the bitmap keep copies of what they were given; the rest is released.
        canvas.Dispose() : baseBrush.Dispose() : glowBrush.Dispose() : glowPath.Dispose() : outline.Dispose()
    End Sub

    Public VersionText As String = ResourceStrings.ReadEncodedString(20267)

    Public ScriptSaved As Boolean = False

    Function ApplyTooltipsAndGetHtml(ByVal html As String, ByVal tagName As String) As String
        Dim document As New mshtml.HTMLDocument
        Dim document2 As mshtml.IHTMLDocument2 = document
        ' The markup must be written and the document closed before body is read.
        document2.write(New Object() {html})
        document.close()
        Dim allElements As mshtml.IHTMLElementCollection = document.body.all
        Dim taggedElements As mshtml.IHTMLElementCollection = allElements.tags(tagName)
        For Each element As mshtml.IHTMLElement In taggedElements
            ' Each matching element's tooltip (title attribute) becomes its own visible text.
            element.title = element.innerText
        Next
        Return document.body.innerHTML
    End Function

    Public Function DownloadText(ByVal url As String) As String
        Try
            Dim request As System.Net.WebRequest
            Dim response As System.Net.WebResponse
            Dim reader As System.IO.StreamReader
            Dim content As String
            request = System.Net.WebRequest.Create(url)
            response = request.GetResponse()
            ' Closing the response closes its stream and the connection, also when reading fails.
            Using response
                reader = New System.IO.StreamReader(response.GetResponseStream())
                content = reader.ReadToEnd()
            End Using
            DownloadText = content
        Catch ex As Exception
            ' On any failure the user sees a message box and Nothing is returned.
            MsgBox(ResourceStrings.ReadEncodedString(20230), MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Sub WaitMilliseconds(ByVal milliseconds As Integer)
        Dim watch As New System.Diagnostics.Stopwatch
        watch.Start()
        While watch.ElapsedMilliseconds < milliseconds
            ' DoEvents keeps the window responsive but can run other event handlers during the
            ' wait. Zero or negative values return at once.
            Application.DoEvents()
        End While
        watch.Stop()
    End Sub
End Module
End Namespace
