Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test code on one Windows Forms thread, where the programs' forms live as when they run,
''' and answers the programs' modal dialogs with keys typed on the X display by xdotool.
''' </summary>
Friend Module UI
    Private ReadOnly Pump As Form = StartPump()

    Private Function StartPump() As Form
        Dim ready As New ManualResetEvent(False)
        Dim form As Form = Nothing
        Dim thread As New Thread(Sub()
                                     form = New Form()
                                     Dim handle As IntPtr = form.Handle
                                     ready.Set()
                                     Application.Run()
                                 End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.IsBackground = True
        thread.Start()
        ready.WaitOne()
        Return form
    End Function

    Private Stuck As Boolean

    ''' <summary>
    ''' Runs the action on the forms' thread and waits for it, a minute at the most: a dialog left
    ''' open fails the test, and every test after it, at once.
    ''' </summary>
    Public Sub Run(ByVal action As Action)
        If Stuck Then Throw New TimeoutException("an earlier test left a dialog open")
        Dim failure As Exception = Nothing
        Dim done As IAsyncResult = Pump.BeginInvoke(Sub()
                                                        Try
                                                            action()
                                                        Catch ex As Exception
                                                            failure = ex
                                                        End Try
                                                    End Sub)
        If Not done.AsyncWaitHandle.WaitOne(60000) Then
            Stuck = True
            Throw New TimeoutException("a dialog stayed open")
        End If
        failure = If(failure, DialogFailure)
        DialogFailure = Nothing
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>On the forms' thread: lets the program's 10 ms timer set the commands' enabled state.</summary>
    Public Sub Settle()
        For i As Integer = 1 To 3
            Thread.Sleep(30)
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>Lets the forms' timers and events run for a while.</summary>
    Public Sub Wait(ByVal milliseconds As Integer)
        Thread.Sleep(milliseconds)
        Run(Sub() Application.DoEvents())
    End Sub

    Private ReadOnly Watches As New List(Of Windows.Forms.Timer)
    Private DialogFailure As Exception

    ''' <summary>Calls check on the forms' thread every 300 ms until it returns True or the test ends.</summary>
    Private Sub Watch(ByVal check As Func(Of Boolean))
        Dim timer As New Windows.Forms.Timer With {.Interval = 300}
        AddHandler timer.Tick, Sub()
                                   If check() Then timer.Dispose()
                               End Sub
        Watches.Add(timer)
        timer.Start()
    End Sub

    ''' <summary>Stops the watches that a test left, so none acts on the next test.</summary>
    Public Sub EndWatches()
        Run(Sub()
                Watches.ForEach(Sub(timer) timer.Dispose())
                Watches.Clear()
            End Sub)
    End Sub

    ''' <summary>
    ''' Answers the dialogs that the next calls open, one after another, as a user would: once a new
    ''' window shows, xdotool types the answer into it and presses Enter.
    ''' </summary>
    Public Sub Answer(ByVal ParamArray answers As String())
        WhenDialog(Sub(dialog)
                       TypeText(answers(0))
                       If answers.Length > 1 Then Answer(answers.Skip(1).ToArray())
                   End Sub)
    End Sub

    ''' <summary>Types the text where the focus is, as a user would, then presses Enter.</summary>
    Public Sub TypeText(ByVal text As String)
        Process.Start("sh", "-c ""sleep 0.5; xdotool key ctrl+a; xdotool type --delay 20 '" & text & "'; xdotool key Return""")
    End Sub

    ''' <summary>Does the action on the dialog of type T that the next call opens, once it shows.</summary>
    Public Sub WhenShown(Of T As Form)(ByVal action As Action(Of T))
        WhenDialog(Sub(dialog) action(DirectCast(dialog, T)))
    End Sub

    ''' <summary>Does the action on the next new window that shows, a dialog of the program's or of Mono's.</summary>
    Public Sub WhenDialog(ByVal action As Action(Of Form))
        Dim seen As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)().Where(Function(form) form.Visible))
        Watch(Function()
                  Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(form) form.Visible AndAlso Not form.IsMdiChild AndAlso Not seen.Contains(form))
                  If dialog Is Nothing Then Return False
                  Try
                      action(dialog)
                  Catch ex As Exception
                      DialogFailure = ex
                      dialog.Close()
                  End Try
                  Return True
              End Function)
    End Sub

    ''' <summary>The newest PDF file that the stand-in printer wrote after the given time, waiting for it.</summary>
    Public Function PrintedSince(ByVal start As Date) As String
        Dim folder As String = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        For i As Integer = 1 To 40
            Dim printed As String = If(Directory.Exists(folder), Directory.GetFiles(folder, "*.pdf").Where(Function(path) File.GetLastWriteTime(path) >= start).OrderBy(Function(path) File.GetLastWriteTime(path)).LastOrDefault(), Nothing)
            If printed IsNot Nothing Then
                Thread.Sleep(500)
                Return printed
            End If
            Thread.Sleep(500)
        Next
        Throw New TimeoutException("nothing was printed")
    End Function

    ''' <summary>Chooses landscape in the page setup dialog that the next call opens.</summary>
    Public Sub ChooseLandscape()
        WhenDialog(Sub(setup)
                       ControlsOf(setup).OfType(Of RadioButton)().First(Function(radio) radio.Text.Replace("&", "") = "Landscape").Checked = True
                       ControlsOf(setup).OfType(Of Button)().First(Function(button) button.Text.Replace("&", "") = "OK").PerformClick()
                   End Sub)
    End Sub

    ''' <summary>Whether the pages of a printed PDF file are wider than they are high.</summary>
    Public Function IsLandscape(ByVal printed As String) As Boolean
        Dim size As Match = Regex.Match(Output("pdfinfo", printed), "Page size:\s+([\d.]+) x ([\d.]+)")
        Return CDbl(size.Groups(1).Value) > CDbl(size.Groups(2).Value)
    End Function

    ''' <summary>What a command prints.</summary>
    Public Function Output(ByVal command As String, ByVal arguments As String) As String
        Dim started As Process = Process.Start(New ProcessStartInfo(command, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Return started.StandardOutput.ReadToEnd()
    End Function

    ''' <summary>All the controls on a form, at any depth.</summary>
    Public Function ControlsOf(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(child) {child}.Concat(ControlsOf(child)))
    End Function

    ''' <summary>Forgets the stored options, so a test starts from a machine that has none.</summary>
    Public Sub ClearOptions()
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\SmallEdit\Options", False)
    End Sub

    Public Sub SetOption(ByVal name As String, ByVal value As String)
        Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", name, value)
    End Sub

    Public Function StoredOption(ByVal name As String) As Object
        Return Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", name, Nothing)
    End Function

    ''' <summary>Double-clicks a point of the screen as a user would.</summary>
    Public Sub DoubleClick(ByVal point As Point)
        Process.Start("xdotool", "mousemove " & point.X & " " & point.Y & " click --repeat 2 --delay 100 1").WaitForExit()
        Wait(1500)
    End Sub

    ''' <summary>What the stand-ins in stubs/bin noted after the mark: the file view's program and the browser.</summary>
    Public Function StandInLog() As String
        Return If(File.Exists(StandInLogPath), File.ReadAllText(StandInLogPath), "")
    End Function

    Public Const StandInLogPath As String = "/tmp/smalledit-standin.log"

    ''' <summary>Raises a control's event the way the control itself does, through its protected On... method.</summary>
    Public Sub Raise(ByVal control As Object, ByVal method As String, ByVal e As EventArgs)
        control.GetType().GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(control, {e})
    End Sub

    ''' <summary>A key pressed in a text box, as its KeyDown reports it.</summary>
    Public Sub Press(ByVal box As Control, ByVal key As Keys)
        Raise(box, "OnKeyDown", New KeyEventArgs(key))
    End Sub

    Public Function XsetQuery() As String
        Return Output("xset", "q")
    End Function

    Public Function TextFile(ByVal name As String, ByVal text As String) As String
        Dim path As String = IO.Path.Combine(NewFolder(), name)
        File.WriteAllText(path, text)
        Return path
    End Function

    ''' <summary>Expands the file view's nodes from the drive down to the path, and returns its node.</summary>
    Public Function ExpandTo(ByVal tree As TreeView, ByVal path As String) As TreeNode
        Dim node As TreeNode = tree.Nodes(0)
        node.Expand()
        For Each part As String In path.Split("/"c).Where(Function(name) name <> "")
            node = node.Nodes.Cast(Of TreeNode)().First(Function(child) child.Text = part)
            node.Expand()
        Next
        Return node
    End Function

    ''' <summary>Where on the screen a user double-clicks the node of the path.</summary>
    Public Function NodePoint(ByVal tree As TreeView, ByVal path As String) As Point
        Dim node As TreeNode = ExpandTo(tree, path)
        node.EnsureVisible()
        Return tree.PointToScreen(New Point(node.Bounds.X + 5, node.Bounds.Y + node.Bounds.Height \ 2))
    End Function

    Public Function NewFolder() As String
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "smalledit-tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(path)
        Return path
    End Function
End Module
