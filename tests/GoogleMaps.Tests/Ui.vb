Imports System.IO
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a test on a thread of its own with a message loop, as the program runs Form1, and reads
''' what the engine stand-in writes to standard output.
''' </summary>
Public Module Ui
    Public ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory
    Private output As StringWriter

    ''' <summary>Runs body on a new STA thread with a fresh Locations.txt (none where Nothing).</summary>
    Public Sub Run(ByVal locations As String, ByVal body As Action)
        Dim file As String = Path.Combine(Folder, "Locations.txt")
        If locations Is Nothing Then IO.File.Delete(file) Else IO.File.WriteAllText(file, locations)
        Dim failure As Exception = Nothing
        Dim t As New Thread(Sub()
                                output = New StringWriter()
                                Console.SetOut(output)
                                Try
                                    body()
                                Catch ex As Exception
                                    failure = ex
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        t.Join()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>The program's main form, the My.Forms default instance, as the start makes it.</summary>
    Public Function NewForm1() As GoogleMaps.Form1
        Return GoogleMaps.My.MyProject.Forms.Form1
    End Function

    Public Function Control(ByVal form As GoogleMaps.Form1) As GoogleMaps.GoogleControl
        Return form.Controls.OfType(Of GoogleMaps.GoogleControl)().Single()
    End Function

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
