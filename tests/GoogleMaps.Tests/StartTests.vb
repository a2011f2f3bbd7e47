''' <summary>
''' Checks the first marker made at start, and the load icon the program takes from its command
''' line. Without Locations.txt, the only marker is keyed by the HongKong coordinates; with a
''' starred entry, that entry's coordinates form the key. CommandLineTests starts the program as a
''' separate process under mono and reads its output up to the first Initialize line.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub FirstMarkerIsHongKongWithoutLocationsAndTheStarEntryWithOne()
        Ui.Run(Nothing, Sub()
                            Dim form = Ui.NewForm1()
                            ' The key is the latitude and longitude texts joined with nothing
                            ' between them.
                            Assert.Equal("HongKong", Ui.Control(form).MarkerList("22.3065671949306114.178161621094"))
                        End Sub)
        Ui.Run("Alpha, 10.5N 20.5E,3" & vbCrLf & "*Home, 40.7128N 74.0060W,5" & vbCrLf, Sub()
                            Dim form = Ui.NewForm1()
                            Assert.Equal({"40.7128-74.006"}, Ui.Control(form).MarkerList.Keys.ToArray())
                        End Sub)
    End Sub
End Class

''' <summary>The command line, read by the program started as the start command starts it.</summary>
Public Class CommandLineTests

    <Fact>
    Public Sub LaterNumbersSetTheLoadIconAndShadowAndOthersChangeNothing()
        ' A later 9 gives icon 9 and shadow 0, while -3 alone gives 3 and 3. Non-numbers,
        ' out-of-range numbers and 0 leave the defaults 14 and 14.
        Assert.EndsWith(",9,0)", InitializeLine("5 -3 9"))
        Assert.EndsWith(",3,3)", InitializeLine("5 -3"))
        Assert.EndsWith(",14,14)", InitializeLine("x 20 -17 0 7 true"))
    End Sub

    Private Function InitializeLine(ByVal arguments As String) As String
        ' UseShellExecute must be off for standard output to be redirected.
        Dim start As New ProcessStartInfo("mono", """" & IO.Path.Combine(Ui.Folder, "GoogleMaps.exe") & """ " & arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using program As Process = Process.Start(start)
            Try
                ' Reading runs on a task so that the wait can give up after 30 seconds instead of
                ' blocking on ReadLine.
                Dim reading = Threading.Tasks.Task.Run(Function()
                                                           Dim line As String = program.StandardOutput.ReadLine()
                                                           Do Until line Is Nothing OrElse line.StartsWith("Initialize(")
                                                               line = program.StandardOutput.ReadLine()
                                                           Loop
                                                           Return line
                                                       End Function)
                Assert.True(reading.Wait(30000), "No Initialize line")
                Return reading.Result
            Finally
                ' The program keeps running with its window open, so it is killed once the line
                ' has been read or the wait has failed.
                program.Kill()
            End Try
        End Using
    End Function
End Class
