Imports FastColoredTextBoxNS

Namespace Quick_BSM_Editor_GUI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the component container that Dispose releases. Dispose checks it for Nothing first, so
    ''' a form whose container was never created still disposes without error.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents on these control fields lets methods declared with Handles bind to their events.
    ''' Assigning a new object to one of these fields moves those handlers from the old object to
    ''' the new one.
    ''' </summary>
    Friend WithEvents gbFiles As System.Windows.Forms.GroupBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HandleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnReimport As System.Windows.Forms.Button
    Friend WithEvents btnExtract As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnQuickSave As System.Windows.Forms.Button
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbleee As System.Windows.Forms.Label
    Friend WithEvents lblLoadedpak As System.Windows.Forms.Label
    Friend WithEvents lblOutputFolder As System.Windows.Forms.Label
    Friend WithEvents lblLoadedScript As System.Windows.Forms.Label
    Friend WithEvents UnloadArchiveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadArchiveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChecksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuickBMSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenFileInHEXEditorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents gbSettings As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chbOverwrite As System.Windows.Forms.CheckBox
    Friend WithEvents chbOnlyList As System.Windows.Forms.CheckBox
    Friend WithEvents chbFilters As System.Windows.Forms.CheckBox
    Friend WithEvents txtFilters As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chbAutoFolder As System.Windows.Forms.CheckBox
    Friend WithEvents chbReversEndians As System.Windows.Forms.CheckBox
    Friend WithEvents ReadMeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chbAdvanceLog As System.Windows.Forms.CheckBox
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectOutputFolderToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckVersionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckMD5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnStopProccess As System.Windows.Forms.Button
    Friend WithEvents txtLog2 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ScripsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents chbAlternativeDebug As System.Windows.Forms.CheckBox
    Friend WithEvents chbVerboseDebug As System.Windows.Forms.CheckBox
    Friend WithEvents chbHexidecialNotationMyItoa As System.Windows.Forms.CheckBox
    Friend WithEvents chbNoExtractionFiles0 As System.Windows.Forms.CheckBox
    Friend WithEvents LatesVersionOnlineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileSizeChangeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents ClearScriptFolderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileCutterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This control is typed from FastColoredTextBoxNS, the same library that supplies the
    ''' TextStyle, MarkerStyle and AutocompleteMenu types used below.
    ''' </summary>
    Friend WithEvents SyntaxTexts As FastColoredTextBoxNS.FastColoredTextBox
    Friend WithEvents YouHaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextEditorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckConfigToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CompareVersionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnOptions As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' This is a WinForms Timer, so its Tick event is raised on the UI thread. A handler can touch
    ''' controls directly without Invoke, but the form cannot respond while the handler runs.
    ''' </summary>
    Friend WithEvents tPreviewCommand As System.Windows.Forms.Timer
    Friend WithEvents lblCommands As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenOutputFolderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewProjectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenProjectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DemoItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' An ImageList holds images that controls refer to by index or key. It is a component, so it
    ''' is released together with the form's components.
    ''' </summary>
    Friend WithEvents IconImageList As System.Windows.Forms.ImageList
    Friend WithEvents MenuImageList As System.Windows.Forms.ImageList
    Friend WithEvents QuickListItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorThree As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OptionsItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtCO2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCO1 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCO4 As System.Windows.Forms.TextBox
    Friend WithEvents txtCO5 As System.Windows.Forms.TextBox
    Friend WithEvents txtCO3 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents chbHTMLview As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents SeparatorNine As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenHtmlFileItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Like tPreviewCommand, this timer raises its ticks on the UI thread. Any slow work in its
    ''' handler stalls the form until the handler returns.
    ''' </summary>
    Friend WithEvents tAutoSave As System.Windows.Forms.Timer

#Region "Form's Code"

    ''' <summary>
    ''' Field initializers run before the rest of the constructor body, so this Process object
    ''' exists before InitializeComponent is called. The same single instance is shared by all code
    ''' in the class that uses this field.
    ''' </summary>
    Dim _process As System.Diagnostics.Process = New System.Diagnostics.Process()
    ''' <summary>
    ''' This starts as Nothing. Code that reads it before it is assigned must handle Nothing; for
    ''' example, String.IsNullOrEmpty treats Nothing the same as an empty string.
    ''' </summary>
    Dim _bsmFilePath As String = Nothing
    Dim _previousTitle As String = Nothing
    ''' <summary>
    ''' _baseTitle and _previousTitle are two separate fields, so one title can be kept while the
    ''' other is changed. Both stay Nothing until code in the class assigns them.
    ''' </summary>
    Dim _baseTitle As String = Nothing
    ''' <summary>
    ''' This stays Nothing until assigned, so a check on Nothing can tell whether a path has been
    ''' set.
    ''' </summary>
    Dim _archivePath As String = Nothing
    ''' <summary>
    ''' This has no initializer, which for a String is the same as the explicit Nothing used on the
    ''' fields above.
    ''' </summary>
    Dim _outputPath As String
    ''' <summary>
    ''' This holds only a reference to a thread. As a field, it outlives the method that starts the
    ''' thread, so other methods can still check or wait on that thread afterwards.
    ''' </summary>
    Dim _saveThread As System.Threading.Thread
    'Syntax Highlighting
    Dim _blueStyle As New TextStyle(Brushes.Blue, Nothing, FontStyle.Regular)
    ''' <summary>
    ''' Both brushes are Nothing, so this style has no colour of its own and only adds bold and
    ''' underline.
    ''' </summary>
    Dim _boldUnderlineStyle As New TextStyle(Nothing, Nothing, FontStyle.Bold Or FontStyle.Underline)
    ''' <summary>
    ''' Like _blueStyle, each style here takes a foreground brush, Nothing for the background (no
    ''' fill) and a font style. The Brushes.* values are shared framework brushes, so they must not
    ''' be disposed when the form is disposed.
    ''' </summary>
    Dim _grayStyle As New TextStyle(Brushes.Gray, Nothing, FontStyle.Regular)
    Dim _bracketStyle As New TextStyle(Brushes.Magenta, Nothing, FontStyle.Regular)
    Dim _commentStyle As New TextStyle(Brushes.Green, Nothing, FontStyle.Italic)
    Dim _brownItalicStyle As New TextStyle(Brushes.Brown, Nothing, FontStyle.Italic)
    Dim _maroonStyle As New TextStyle(Brushes.Maroon, Nothing, FontStyle.Regular)
    ''' <summary>
    ''' Alpha 40 of 255 makes the gray about 16% opaque, so marked text stays readable under the
    ''' highlight.
    ''' </summary>
    Dim _markerStyle As New MarkerStyle(New SolidBrush(Color.FromArgb(40, Color.Gray)))
    ''' <summary>
    ''' The declaration leaves this as Nothing, and the constructor assigns it after
    ''' InitializeComponent. Any event handler that runs during InitializeComponent would therefore
    ''' still see Nothing here.
    ''' </summary>
    Dim _autocompleteMenu As AutocompleteMenu
#End Region

    ''' <summary>
    ''' Builds the form, then attaches an autocomplete menu to CodeEditor, filled from a
    ''' pipe-separated word list.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' This must come after InitializeComponent, because that call creates CodeEditor. Built
        ' earlier, the menu would be bound to Nothing. Only CodeEditor gets autocomplete, not
        ' SyntaxTexts.
        _autocompleteMenu = New AutocompleteMenu(CodeEditor)
        ' The list pops up on its own only once the fragment being typed is at least two
        ' characters long. Typing "ge" can show matches, but "g" alone does not.
        _autocompleteMenu.MinFragmentLength = 2
        ' This collects every piece from the split, blanks and repeats included, so that they can
        ' all be handed to the menu in a single call.
        Dim items As New List(Of String)
        ' The keyword text is split straight away. If ReadKeywords returns Nothing, the Split call
        ' below throws a NullReferenceException and construction of the form fails.
        Dim words As String = Helpers.SharedHelpers.ReadKeywords()
        ' Words are separated by "|". Split keeps empty pieces and duplicates, so an empty string
        ' gives one blank item, and doubled or trailing separators add blank items. For example,
        ' "a|b||c" gives four items: a, b, an empty one, and c.
        For Each word As String In words.Split("|"c)
            ' Items are added in the same order they appear in the string. A keyword file written
            ' as "x|y" therefore lists x before y.
            items.Add(word)
        Next
        ' This replaces the menu's item source with the parsed words, in the order they were read.
        _autocompleteMenu.Items.SetAutocompleteItems(items)
    End Sub

    ''' <summary>
    ''' With Just My Code enabled, this attribute makes the debugger step over this method instead
    ''' of into it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The public Dispose calls this method with disposing set to True, and the finalizer calls
        ' it with False. Only the True path touches _components.
        Try
            ' The container is released only on an explicit Dispose. When disposing is False
            ' (finalization), other managed objects must not be touched.
            If disposing AndAlso _components IsNot Nothing Then
                ' Disposing the container disposes each component that was added to it. Such
                ' components are not child controls, so the base Form.Dispose would not release
                ' them through its Controls collection.
                _components.Dispose()
            End If
        Finally
            ' Being in Finally, the base Dispose still runs if disposing the container throws, so
            ' the form and its controls are still released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

End Namespace
