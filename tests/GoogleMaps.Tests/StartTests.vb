Public Class StartTests

    <Fact>
    Public Sub FirstMarkerIsHongKongWithoutLocationsAndTheStarEntryWithOne()
        Ui.Run(Nothing, Sub()
                            Dim form = Ui.NewForm1()
                            Assert.Equal("HongKong", Ui.Control(form).MarkerList("22.3065671949306114.178161621094"))
                        End Sub)
        Ui.Run("Alpha, 10.5N 20.5E,3" & vbCrLf & "*Home, 40.7128N 74.0060W,5" & vbCrLf, Sub()
                            Dim form = Ui.NewForm1()
                            Assert.Equal({"40.7128-74.006"}, Ui.Control(form).MarkerList.Keys.ToArray())
                        End Sub)
    End Sub
End Class
