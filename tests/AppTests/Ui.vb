Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a test's body on a thread of its own, as the program's UI thread, with a settings file,
''' the extraction tool's stand-in and a work folder laid out fresh; answers modal windows.
''' </summary>
Friend Module Ui

    Public ReadOnly Property Work As String = Path.Combine(Path.GetTempPath(), "appTests")

    ''' <summary>The program's settings file: StartupPath and the name it reads (20284).</summary>
    Public ReadOnly Property SettingsFile As String
        Get
            Return Application.StartupPath & "20284"
        End Get
    End Property

    Public Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim thread As New Thread(Sub()
                                     Try
                                         Prepare()
                                         body()
                                     Catch ex As Exception
                                         failure = ex
                                     Finally
                                         For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                             f.Dispose()
                                         Next
                                     End Try
                                 End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        thread.Join()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    Private Sub Prepare()
        If File.Exists(SettingsFile) Then File.Delete(SettingsFile)
        If Directory.Exists(Work) Then Directory.Delete(Work, True)
        Directory.CreateDirectory(Path.Combine(Work, "out"))
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ExtractionTool.exe"), Application.StartupPath & "12673", True)
    End Sub

    ''' <summary>Writes an INI file from "[section]" and "key=value" lines.</summary>
    Public Function WriteIni(ByVal path As String, ByVal ParamArray lines As String()) As String
        File.WriteAllLines(path, lines)
        Return path
    End Function

    ''' <summary>Lets the message loop run until the condition holds or the time is up.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal milliseconds As Integer = 10000) As Boolean
        Dim watch As Stopwatch = Stopwatch.StartNew()
        While Not condition()
            If watch.ElapsedMilliseconds > milliseconds Then Return False
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        Return True
    End Function

    ''' <summary>
    ''' Answers the modal windows that come up, one answer each in order, and gathers the texts of
    ''' the message boxes among them into Messages.
    ''' </summary>
    Public Class Answers
        Implements IDisposable

        Public ReadOnly Messages As New List(Of String)
        Private ReadOnly _answers As Queue(Of Action(Of Form))
        Private ReadOnly _seen As New HashSet(Of Form)
        Private ReadOnly _timer As New System.Windows.Forms.Timer With {.Interval = 100}

        Public Sub New(ByVal ParamArray answers As Action(Of Form)())
            _answers = New Queue(Of Action(Of Form))(answers)
            AddHandler _timer.Tick, AddressOf OnTick
            _timer.Start()
        End Sub

        Private Sub OnTick(ByVal sender As Object, ByVal e As EventArgs)
            Dim top As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
            If top Is Nothing OrElse _answers.Count = 0 OrElse Not _seen.Add(top) Then Return
            Dim text As FieldInfo = top.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If text IsNot Nothing Then Messages.Add(CStr(text.GetValue(top)))
            ' Posted, so that a window the answer opens gets its own answer.
            Dim answer As Action(Of Form) = _answers.Dequeue()
            top.BeginInvoke(New Action(Sub() answer(top)))
        End Sub

        Public ReadOnly Property Done As Boolean
            Get
                Return _answers.Count = 0
            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
            _timer.Dispose()
        End Sub
    End Class

    ''' <summary>Clicks the window's button with this text.</summary>
    Public Function Click(ByVal buttonText As String) As Action(Of Form)
        Return Sub(f)
                   AllControls(f).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = buttonText).PerformClick()
               End Sub
    End Function

    ''' <summary>Answers a file dialog with this path.</summary>
    Public Function Choose(ByVal path As String) As Action(Of Form)
        Return Sub(f)
                   Dim dialog As Object = f.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
                   If TypeOf dialog Is FolderBrowserDialog Then
                       CType(dialog, FolderBrowserDialog).SelectedPath = path
                       Click("OK")(f)
                   Else
                       CType(GetType(FileDialog).GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog), ComboBox).Text = path
                       AllControls(f).OfType(Of Button)().First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
                   End If
               End Sub
    End Function

    Public Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function
End Module
