Imports System.IO
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the tests on one thread with a message loop, as the program runs Form1, and reads what
''' the engine stand-in writes to standard output.
''' </summary>
Public Module Ui
    Public ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory
    Private output As StringWriter
    ' One thread runs every test in turn: Mono's Windows Forms answers posted calls on the first
    ' thread that made a control.
    Private ReadOnly work As New Concurrent.BlockingCollection(Of Action)
    Private ReadOnly worker As Thread = StartWorker()

    Private Function StartWorker() As Thread
        Dim t As New Thread(Sub()
                                For Each item As Action In work.GetConsumingEnumerable()
                                    item()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    ''' <summary>Runs body on the test thread with a fresh Locations.txt (none where Nothing).</summary>
    Public Sub Run(ByVal locations As String, ByVal body As Action)
        Dim file As String = Path.Combine(Folder, "Locations.txt")
        If locations Is Nothing Then IO.File.Delete(file) Else IO.File.WriteAllText(file, locations)
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim()
        work.Add(Sub()
                     output = New StringWriter()
                     Console.SetOut(output)
                     Try
                         body()
                     Catch ex As Exception
                         failure = ex
                     Finally
                         For Each form As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                             form.Dispose()
                         Next
                         GoogleMaps.My.MyProject.Forms.Form1 = Nothing
                         done.Set()
                     End Try
                 End Sub)
        done.Wait()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>The program's main form, the My.Forms default instance, as the start makes it.</summary>
    Public Function NewForm1() As GoogleMaps.Form1
        Return GoogleMaps.My.MyProject.Forms.Form1
    End Function

    Public Function Control(ByVal form As GoogleMaps.Form1) As GoogleMaps.GoogleControl
        Return form.Controls.OfType(Of GoogleMaps.GoogleControl)().Single()
    End Function

    ''' <summary>Clicks the status bar's item with this text.</summary>
    Public Sub Click(ByVal gc As GoogleMaps.GoogleControl, ByVal text As String)
        gc.Controls.OfType(Of StatusStrip)().Single().Items.Cast(Of ToolStripItem)().First(Function(i) i.Text = text).PerformClick()
    End Sub

    ''' <summary>Shows the form and waits for the stand-in's first Initialize line.</summary>
    Public Function Shown(ByVal form As GoogleMaps.Form1) As GoogleMaps.GoogleControl
        form.Show()
        WaitFor("Initialize(")
        Return Control(form)
    End Function

    ''' <summary>The lines the stand-in wrote since the last call.</summary>
    Public Function Lines() As String()
        Dim text As String = output.ToString()
        output.GetStringBuilder().Clear()
        Return text.Split(New Char() {ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) l.Trim()).ToArray()
    End Function

    ''' <summary>
    ''' Answers the dialogs that open from now on, one reply each: an input box gets the reply
    ''' typed and OK, a message box the reply as its button ("Yes", "OK"). Returns their texts.
    ''' </summary>
    Public Function Answer(ByVal ParamArray replies() As String) As List(Of String)
        Dim texts As New List(Of String)
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                If texts.Count = replies.Length Then timer.Dispose() : Return
                For Each dialog As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f.DialogResult = DialogResult.None).ToArray()
                    Dim reply As String = replies(texts.Count)
                    Dim box As TextBox = dialog.Controls.OfType(Of TextBox)().FirstOrDefault()
                    If box IsNot Nothing Then
                        texts.Add(dialog.Controls.OfType(Of Label)().First().Text)
                        box.Text = reply
                        dialog.DialogResult = DialogResult.OK
                    Else
                        ' Mono's message box keeps its text in this field.
                        texts.Add(dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialog))
                        dialog.DialogResult = [Enum].Parse(GetType(DialogResult), reply)
                    End If
                Next
            End Sub
        timer.Start()
        Return texts
    End Function

    ''' <summary>Runs the message loop until a line starting with start is written.</summary>
    Public Function WaitFor(ByVal start As String) As String
        Dim until As Date = Now.AddSeconds(10)
        Do While Now < until
            Application.DoEvents()
            Dim line As String = output.ToString().Split(ControlChars.Lf).FirstOrDefault(Function(l) l.StartsWith(start))
            If line IsNot Nothing Then Return line.Trim()
            Thread.Sleep(10)
        Loop
        Throw New TimeoutException("No line " & start)
    End Function
End Module
