''' <summary>The rules that plotting and zone selection rest on.</summary>
Public Class RuleTests
    Inherits MainWindow

    <Fact>
    Public Sub PrefixCaseSlashesSpacesAndMissingFieldsDecideWhatIsPlotted()
        ' A lowercase prefix (400) and arithmetic in a field (401) are rejected. A trailing
        ' comment (402), extra spaces (403) and missing fields (404) are accepted.
        Plot("addstaticvehicle(400, 1000.0, 1000.0, 10.0, 0.0, 1, 1);",
             "AddStaticVehicle(401, 1000.0/2, 1000.0, 10.0, 0.0, 1, 1);",
             "AddStaticVehicle(402, -1000.0, 1000.0, 10.0, 0.0, 1, 1); // parked at the farm",
             "CreateVehicle(  403 ,  1000.0 , -1000.0 , 10.0 , 0.0, -1, -1, 60);",
             "AddStaticVehicle(404, 1000.0)")

        Assert.Equal({"402 Buffalo 1", "403 Line Runner 1", "404 Perennial 1"}, Rows())
        ' White at (1000, 1000) and (500, 1000) shows neither rejected line drew, so 1000.0/2 is
        ' not read as 500.
        AssertColour(Color.White, Main.PictureBox1.Image, StatePixel(1000, 1000))
        AssertColour(Color.White, Main.PictureBox1.Image, StatePixel(500, 1000))
        AssertColour(Color.Cyan, Main.PictureBox1.Image, StatePixel(-1000, 1000))
        AssertColour(Color.Cyan, Main.PictureBox1.Image, StatePixel(1000, -1000))
        ' Only model 404 can account for a blip at world (0, 0).
        AssertColour(Color.Cyan, Main.PictureBox1.Image, StatePixel(0, 0))
    End Sub

    <Fact>
    Public Sub OnlySeventyLinesAreCounted()
        ' There are 75 identical lines, but only 70 are counted.
        Plot(Enumerable.Repeat("AddStaticVehicle(400, 1000.0, 1000.0, 10.0, 0.0, 1, 1);", 75).ToArray())

        Assert.Equal({"400 Landstalker 70"}, Rows())
        Assert.Contains("Total Vehicles Plotted: 70 / 700", Main.txtOutput.Text)
    End Sub

    <Fact>
    Public Sub SendCoordsInOrderSendsEachMinBelowItsMax()
        ' Each pair is given first as Min, Max, then reversed: X values first, then Y. Both orders
        ' must send the same sorted bounds.
        For Each Order In {({500.0F, -200.0F, -100.0F, 300.0F}), ({-200.0F, 500.0F, 300.0F, -100.0F})}
            Main.SendCoordsInOrder(Order(0), Order(1), Order(2), Order(3))
            Assert.Equal({-200.0F, 500.0F, -100.0F, 300.0F},
                         {Selector.SentMinX, Selector.SentMaxX, Selector.SentMinY, Selector.SentMaxY})
        Next
    End Sub

    <Fact>
    Public Sub StateMapConversionsInvertEachOther()
        ' The edge pixels 0 and 511, the centre 256 and pixel 100 must survive pixel to world and
        ' back to six decimal places.
        For Each Pixel In {0, 100, 256, 511}
            Assert.Equal(Pixel, CDbl(Main.ScaleX(Main.MapX(Pixel))), 6)
            Assert.Equal(Pixel, CDbl(Main.ScaleY(Main.MapY(Pixel))), 6)
        Next
    End Sub

    <Theory>
    <InlineData(737, 2802.6901, 0.0, 2931.14, 565, 2230.4739, 0.0, -2779.334)>
    <InlineData(520, 2008.5961, 0.0, -980.94, 595, 794.0964, 1553.1574, -759.061)>
    <InlineData(637, 2487.3875, 0.0, 2977.858, 634, 2452.3539, 0.0, 537.1822)>
    Public Sub CityConversionsTakeAPixelCentreBackToItsPixel(ByVal Width As Integer, ByVal XSpan As Double, ByVal XZero As Double, ByVal MaxX As Double,
            ByVal Height As Integer, ByVal YSpan As Double, ByVal YZero As Double, ByVal MaxY As Double)
        ' Looping to the smaller of Width and Height keeps one counter inside both axes, for
        ' example 0 to 564 for the first row.
        For Pixel = 0 To Math.Min(Width, Height) - 1
            ' The centre of each pixel goes to world and must come back to the same pixel on both
            ' axes.
            Dim X = Main.MapXPart(Width, XSpan, XZero, MaxX, Pixel + 0.5)
            Dim Y = Main.MapYPart(Height, YSpan, YZero, MaxY, Pixel + 0.5)
            Assert.Equal(Pixel, CInt(Main.GetCoordX(Width, XSpan, XZero, MaxX, X)))
            Assert.Equal(Pixel, CInt(Main.GetCoordY(Height, YSpan, YZero, MaxY, Y)))
        Next
    End Sub
End Class
