''' <summary>The jobs that talk to the map, read from the engine stand-in's lines.</summary>
Public Class MapTests
    ''' <summary>
    ''' These places drive the tests below. The starred entry is the place marked at start. A W or S
    ''' letter turns a number negative, so "Beta, 1.5S 2.5W,-4" is expected as -1.5,-2.5. A negative
    ''' last number gives an icon and a shadow of the same size, here 4 and 4.
    ''' </summary>
    Private Const Places As String = "Alpha, 10.5N 20.5E,3" & vbCrLf & "*Home, 40.7128N 74.0060W,5" & vbCrLf & "Beta, 1.5S 2.5W,-4" & vbCrLf

    <Fact>
    Public Sub StartSendsInitializeWithTheFirstPlaceAndTheLoadIcon()
        Ui.Run(Places, Sub()
                           Dim form = Ui.NewForm1()
                           form.Show()
                           Dim line As String = Ui.WaitFor("Initialize(")
                           ' The expected coordinates are those of the starred Home entry, with
                           ' 74.0060W written as -74.006. The closing pair is the load icon and
                           ' its shadow, 14 and 14 when no command line sets them.
                           Assert.StartsWith("Initialize(4,40.7128,-74.006,1,""Home"",", line)
                           Assert.EndsWith(",14,14)", line)
                       End Sub)
    End Sub

    <Fact>
    Public Sub AlternatesSendsThePlaceAndBlankForOneAlreadyMarked()
        Ui.Run(Places, Sub()
                           Dim form = Ui.NewForm1()
                           Dim gc = Ui.Shown(form)
                           gc.StatusCombo.SelectedItem = "Alpha, 10.5N 20.5E,3"
                           Assert.Equal("NewLocation(""Alpha"",10.5,20.5,3,0,""DEFAULT"")", Ui.WaitFor("NewLocation("))
                           ' WaitFor searches all output captured so far. Clearing it here stops
                           ' the next WaitFor from returning Alpha's NewLocation line again.
                           Ui.Lines()
                           gc.StatusCombo.SelectedItem = "*Home, 40.7128N 74.0060W,5"
                           ' Home was marked at start, so it is sent under the name "BLANK". The
                           ' combo then goes back to index 0.
                           Assert.Equal("NewLocation(""BLANK"",40.7128,-74.006,3,0,""DEFAULT"")", Ui.WaitFor("NewLocation("))
                           Assert.Equal(0, gc.StatusCombo.SelectedIndex)
                       End Sub)
    End Sub

    <Fact>
    Public Sub LoadAddsAMarkerForEachPlaceNotYetMarked()
        Ui.Run(Places, Sub()
                           Dim form = Ui.NewForm1()
                           Dim gc = Ui.Shown(form)
                           ' The output is cleared so that only Load's lines are compared.
                           Ui.Lines()
                           form.LoadToolStripMenuItem.PerformClick()
                           ' Home is left out because it was marked at start. Beta's -4 gives icon
                           ' 4 and shadow 4, while Alpha's positive 3 gives shadow 0.
                           Assert.Equal({"AddMarker(""Alpha"",10.5,20.5,3,0,""FALSE"")", "AddMarker(""Beta"",-1.5,-2.5,4,4,""FALSE"")"}, Ui.Lines())
                           form.LoadToolStripMenuItem.PerformClick()
                           ' By now every place is marked, so a second Load sends nothing, and
                           ' MarkerList holds the three keys.
                           Assert.Empty(Ui.Lines())
                           Assert.Equal(3, gc.MarkerList.Count)
                       End Sub)
    End Sub

    <Fact>
    Public Sub DeleteRemovesAllMarkers()
        Ui.Run(Places, Sub()
                           Dim form = Ui.NewForm1()
                           Dim gc = Ui.Shown(form)
                           Ui.Lines()
                           form.DeleteToolStripMenuItem.PerformClick()
                           Assert.Equal({"DeleteMarkers()"}, Ui.Lines())
                           Assert.Empty(gc.MarkerList)
                       End Sub)
    End Sub
End Class

''' <summary>The jobs that ask first, answered as a user would.</summary>
Public Class PromptTests

    <Fact>
    Public Sub LocationAsksAgainOnABadEntryThenSendsTheMapThereAndKeepsThePlace()
        ' With no Locations.txt, the control starts from its default marker only.
        Ui.Run(Nothing, Sub()
                            Dim form = Ui.NewForm1()
                            Dim gc = Ui.Shown(form)
                            Dim asked = Ui.Answer("Home 40.7128N 74.0060W", "Home, 40.7128N 74.0060W,5")
                            Ui.Click(gc, "Location")
                            Assert.Equal("NewLocation(""Home"",40.7128,-74.006,5,0,""DEFAULT"")", Ui.WaitFor("NewLocation("))
                            ' The stored entry is the reformatted place: "Home, 40.7128N
                            ' 74.0060W,5" becomes "Home,40.7128N74.006W,5", with its spaces and
                            ' trailing zero gone.
                            Assert.Contains("Home,40.7128N74.006W,5", gc.StatusCombo.Items.Cast(Of String))
                            Assert.Equal({"Format is Name, xx.xxxN xxx.xxxE,xx", "Error - format is Name, xx.xxxN xxx.xxxE,xx"}, asked)
                        End Sub)
    End Sub

    <Fact>
    Public Sub MapClickAddsANamedMarkerAndRefusesABadName()
        Ui.Run(Nothing, Sub()
                            Dim form = Ui.NewForm1()
                            Dim gc = Ui.Shown(form)
                            ' The replies are used in order: "Cafe" names the first click, "a!b"
                            ' names the second click, and "OK" dismisses the invalid-name message
                            ' that follows, which makes it asked(2).
                            Dim asked = Ui.Answer("Cafe", "a!b", "OK")
                            gc.Map_Click(1.5, -2.5)
                            Assert.Equal("NewLocation(""Cafe"",1.5,-2.5,3,0,""NONE"")", Ui.WaitFor("NewLocation("))
                            Assert.Contains("Cafe,1.5N2.5W,3", gc.StatusCombo.Items.Cast(Of String))
                            ' A MarkerList key is the latitude text followed directly by the
                            ' longitude text, so 1.5 and -2.5 give "1.5-2.5".
                            Assert.Equal("Cafe", gc.MarkerList("1.5-2.5"))
                            Ui.Lines()
                            gc.Map_Click(3.5, 4.5)
                            Assert.Equal("Name contains invalid data.", asked(2))
                            Assert.DoesNotContain(Ui.Lines(), Function(l) l.StartsWith("NewLocation("))
                        End Sub)
    End Sub

    <Fact>
    Public Sub RightClickCentresTheMapOnlyOnYes()
        Ui.Run(Nothing, Sub()
                            Dim form = Ui.NewForm1()
                            Dim gc = Ui.Shown(form)
                            ' The first click is answered "No" and the second "Yes". The prompt
                            ' recorded at asked(1) therefore belongs to the second click.
                            Dim asked = Ui.Answer("No", "Yes")
                            gc.Right_Click(3.5, 4.5)
                            Assert.DoesNotContain(Ui.Lines(), Function(l) l.StartsWith("NewLocation("))
                            gc.Right_Click(3.5, 4.5)
                            Assert.Equal("NewLocation(""BLANK"",3.5,4.5,3,0,""NONE"")", Ui.WaitFor("NewLocation("))
                            Assert.Equal("Center map at point clicked?", asked(1))
                            ' Centring the map adds no marker, so only the start marker remains.
                            Assert.Equal(1, gc.MarkerList.Count)
                        End Sub)
    End Sub

    <Fact>
    Public Sub AnAddressNotFoundIsReportedButNotTheEmptyBox()
        Ui.Run(Nothing, Sub()
                            Dim form = Ui.NewForm1()
                            Dim gc = Ui.Shown(form)
                            ' Only one reply is given because an empty box and the "Enter a
                            ' location" text raise no message. The single text recorded comes from
                            ' the unknown address.
                            Dim asked = Ui.Answer("OK")
                            gc.MsgBox("")
                            gc.MsgBox("Enter a location")
                            gc.MsgBox("Nowhere Land")
                            Assert.Equal({"Address 'Nowhere Land' can not be found. Select" & vbCrLf & "only from the Google dropdown list."}, asked)
                        End Sub)
    End Sub
End Class
