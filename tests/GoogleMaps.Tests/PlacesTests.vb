Imports System.IO

''' <summary>Locations.txt and the location rules that Location, (Alternates) and Load rest on.</summary>
Public Class PlacesTests

    <Fact>
    Public Sub LocationsAreReadSkippingBlankRepeatedAndMalformedLines()
        ' The blank line, the repeated Alpha and the malformed Gamma (no comma after the name) are
        ' dropped. The unstarred Beta is dropped as a repeat of the starred one.
        Ui.Run(String.Join(vbCrLf, "Alpha, 10.5N 20.5E,3", "", "Alpha, 10.5N 20.5E,3", "*Beta, 1.5S 2.5W,-4", "Beta, 1.5S 2.5W,-4", "Gamma 1.5N 2.5E,3"),
               Sub()
                   ' The form is never shown here, so the combo is already filled when the form is
                   ' made.
                   Dim gc = Ui.Control(Ui.NewForm1())
                   Assert.Equal({"(Alternates)", "*Beta, 1.5S 2.5W,-4", "Alpha, 10.5N 20.5E,3"}, gc.StatusCombo.Items.Cast(Of String)())
               End Sub)
    End Sub

    <Fact>
    Public Sub ClosingWritesAllButTheFirstAndTmpEntriesAndEmptiesTheFileWithNoneOrWarnsWhenReadOnly()
        Dim file As String = Path.Combine(Ui.Folder, "Locations.txt")
        Ui.Run(String.Join(vbCrLf, "Alpha, 10.5N 20.5E,3", "tmp1, 1.5N 2.5E,3", "Zed, 3.5N 4.5E,3"),
               Sub() Ui.Shown(Ui.NewForm1()).FindForm().Close())
        ' Neither the (Alternates) item nor the tmp1 entry is written back.
        Assert.Equal({"Alpha, 10.5N 20.5E,3", "Zed, 3.5N 4.5E,3"}, IO.File.ReadAllLines(file))
        Dim asked As List(Of String) = Nothing
        Ui.Run(Nothing, Sub()
                            Dim form = Ui.NewForm1()
                            Ui.Shown(form)
                            asked = Ui.Answer("OK")
                            form.Close()
                        End Sub)
        ' With no entries at close, a warning appears and the file is emptied. The path is built
        ' with a backslash after the folder, trailing slash trimmed, so "/a/b/" gives
        ' "/a/b\Locations.txt".
        Assert.Equal({"File '" & Ui.Folder.TrimEnd("/"c) & "\Locations.txt' contains no valid data."}, asked)
        Assert.Equal("", IO.File.ReadAllText(file))
        ' A read-only file is read at start and warned of at close. The tests run as root, who may
        ' write a file whose mode forbids it, so the file is made immutable.
        Ui.Run("Alpha, 10.5N 20.5E,3", Sub()
                                           ' The immutable flag blocks the write even for root.
                                           ' The Finally block clears it so that later tests can
                                           ' rewrite the file.
                                           Process.Start("chattr", "+i " & file).WaitForExit()
                                           Try
                                               Dim form = Ui.NewForm1()
                                               Ui.Shown(form)
                                               asked = Ui.Answer("OK")
                                               form.Close()
                                           Finally
                                               Process.Start("chattr", "-i " & file).WaitForExit()
                                           End Try
                                       End Sub)
        Assert.Equal({"File " & Ui.Folder.TrimEnd("/"c) & "\Locations.txt is ReadOnly."}, asked)
        Assert.Equal("Alpha, 10.5N 20.5E,3", IO.File.ReadAllText(file))
    End Sub

    <Fact>
    Public Sub ConfirmedReadsDirectionsCapsAndShadowsAndRefusesBadLines()
        Ui.Run(Nothing, Sub()
                            Dim gc = Ui.Control(Ui.NewForm1())
                            ' "S" and "W" make both numbers negative, and the star is dropped from
                            ' the place name. The -5 gives icon 5 with shadow 5.
                            Assert.True(gc.Confirmed("*New York, 40.7128S 74.0060W,-5"))
                            Assert.Equal({-40.7128, -74.006}, {gc.Latitude, gc.Longitude})
                            Assert.Equal("New York", gc.Place)
                            Assert.Equal({5, 5}, {gc.newIcon, gc.newShadow})
                            ' Lower-case letters are accepted. 99.5 is capped at 85 and 199.5 at
                            ' 180. A positive 16 gives shadow 0.
                            Assert.True(gc.Confirmed("Far, 99.5n 199.5e,16"))
                            Assert.Equal({85.0, 180.0}, {gc.Latitude, gc.Longitude})
                            Assert.Equal({16, 0}, {gc.newIcon, gc.newShadow})
                            ' These entries are refused in turn: a latitude without decimals, a
                            ' missing direction letter, icon 17, icon 0, and a one-letter name.
                            For Each bad As String In {"Home, 40N 74.0060W,3", "Home, 40.7128 74.0060W,3", "Home, 40.7128N 74.0060W,17", "Home, 40.7128N 74.0060W,0", "H, 40.7128N 74.0060W,3"}
                                Assert.False(gc.Confirmed(bad), bad)
                            Next
                            ' A refused entry leaves Place as the last accepted one.
                            Assert.Equal("Far", gc.Place)
                        End Sub)
    End Sub
End Class

''' <summary>The page's calls that need no answer from the page.</summary>
Public Class PageCallTests

    <Fact>
    Public Sub MouseMoveShowsThePositionRounded()
        Ui.Run(Nothing, Sub()
                            Dim gc = Ui.Shown(Ui.NewForm1())
                            gc.Map_MouseMove(40.712812, -74.00604)
                            ' Both numbers are rounded to four decimals: 40.712812 becomes 40.7128
                            ' and -74.00604 becomes -74.006.
                            Assert.Equal("(Icon:   3) |  Latitude/Longitude: 40.7128 , -74.006", gc.StatusLabelLatLng.Text)
                        End Sub)
    End Sub

    <Fact>
    Public Sub DebugAppendsToDebugTxtOnlyWithDebugOn()
        Dim file As String = Path.Combine(Ui.Folder, "Debug.txt")
        ' The file is deleted first so that the existence check proves the first call wrote
        ' nothing.
        IO.File.Delete(file)
        Ui.Run(Nothing, Sub()
                            Dim gc = Ui.Shown(Ui.NewForm1())
                            gc.Debug("first")
                            Assert.False(IO.File.Exists(file))
                            gc.writeDebug = True
                            gc.Debug("second")
                            gc.Debug("third")
                        End Sub)
        ' Each write begins with a line break, so splitting gives an empty first element followed
        ' by the two messages.
        Dim lines = IO.File.ReadAllText(file).Split({vbCrLf}, StringSplitOptions.None)
        Assert.Equal(3, lines.Length)
        Assert.Equal("", lines(0))
        Assert.EndsWith(" second", lines(1))
        Assert.EndsWith(" third", lines(2))
    End Sub

    <Fact>
    Public Sub HideShowStatusBarHidesTheMenuBarTooButShowsOnlyTheStatusBar()
        Ui.Run(Nothing, Sub()
                            Dim form = Ui.NewForm1()
                            Dim gc = Ui.Shown(form)
                            Dim bar = gc.Controls.OfType(Of StatusStrip)().Single()
                            Ui.Click(gc, "Menu")
                            ' Hiding the status bar hides the menu bar as well.
                            gc.HideShow_StatusBar(False)
                            Assert.False(bar.Visible)
                            Assert.False(form.MenuStrip1.Visible)
                            gc.HideShow_StatusBar(True)
                            Assert.True(bar.Visible)
                            ' Showing the status bar brings back only the status bar.
                            Assert.False(form.MenuStrip1.Visible)
                        End Sub)
    End Sub

    <Fact>
    Public Sub DeleteMarkerForgetsThatMarker()
        Ui.Run(Nothing, Sub()
                            Dim gc = Ui.Shown(Ui.NewForm1())
                            ' No marker has the key for 1.5 and 2.5, so the count stays at 1. The
                            ' next call removes the start marker by its coordinates.
                            gc.Delete_Marker(1.5, 2.5)
                            Assert.Equal(1, gc.MarkerList.Count)
                            gc.Delete_Marker(22.3065671949306, 114.178161621094)
                            Assert.Empty(gc.MarkerList)
                        End Sub)
    End Sub
End Class
