Imports System.IO

''' <summary>One test for each job of the main window, run as a user runs it.</summary>
Public Class JobTests
    Inherits MainWindow

    ''' <summary>
    ''' A valid statement for model 411 at world (1000, 1000), shared by the tests that only need
    ''' something on the state map.
    ''' </summary>
    Private Const Infernus As String = "AddStaticVehicle(411, 1000.0, 1000.0, 10.0, 90.0, 1, 1);"

    <Fact>
    Public Sub UpdateCarsPlotsEachModelWithItsRowKeyEntryAndTotals()
        ' The commented-out statement and the one for model 399 are not plotted, as the white
        ' checks below show. Both model 411 lines fold into one row with a count of 2, and the
        ' trailing empty line adds nothing.
        Plot(Infernus,
             "CreateVehicle(522, -1000.0, -1000.0, 10.0, 90.0, -1, -1, 60);",
             "AddStaticVehicle(411, -1000.0, 1000.0, 10.0, 90.0, 1, 1);",
             "// AddStaticVehicle(400, 500.0, 500.0, 10.0, 0.0, 1, 1);",
             "AddStaticVehicle(399, 500.0, -500.0, 10.0, 0.0, 1, 1);",
             "")

        Assert.Equal("Plotting Result: Success", Main.lblStatus.Text)
        ' Rows joins the model, name and count cells of each grid row, in grid order.
        Assert.Equal({"411 Infernus 2", "522 NRG500 1"}, Rows())
        ' StatePixel samples two pixels inside each blip's top-left corner, so these three points
        ' fall on the fill of the three accepted vehicles.
        For Each Spot In {StatePixel(1000, 1000), StatePixel(-1000, -1000), StatePixel(-1000, 1000)}
            AssertColour(Color.Cyan, Main.PictureBox1.Image, Spot)
        Next
        AssertColour(Color.White, Main.PictureBox1.Image, StatePixel(500, 500))
        AssertColour(Color.White, Main.PictureBox1.Image, StatePixel(500, -500))
        ' The key image is sampled once per row, at y 44 for the first row and y 59 for the
        ' second.
        AssertColour(Color.Cyan, Main.PictureBox2.Image, New Point(14, 44))
        AssertColour(Color.Cyan, Main.PictureBox2.Image, New Point(44, 59))
        Assert.Contains("Total Vehicles Plotted: 3 / 70", Main.txtOutput.Text)
    End Sub

    <Fact>
    Public Sub BoxWithNoValidLineFailsToPlot()
        ' All three lines are rejected: the commented statement, model 399 and model 613, so
        ' nothing reaches the grid.
        Plot("// " & Infernus,
             "AddStaticVehicle(399, 500.0, 500.0, 10.0, 0.0, 1, 1);",
             "CreateVehicle(613, 0.0, 0.0, 0.0, 0.0, -1, -1, 60);",
             "")

        Assert.Equal("Plotting Result: Failed", Main.lblStatus.Text)
        Assert.Contains("ERROR: No valid data to plot.", Main.txtOutput.Text)
        Assert.Empty(Rows())
    End Sub

    ''' <summary>
    ''' Each row names a city tab (1 to 3) and a world point inside that city. It also gives the
    ''' Width, XSpan, XZero, MaxX and Height, YSpan, YZero, MaxY values that the city map's
    ''' conversions take.
    ''' </summary>
    <Theory>
    <InlineData(1, 2000.0F, -1700.0F, 737, 2802.6901, 0.0, 2931.14, 565, 2230.4739, 0.0, -2779.334)>
    <InlineData(2, -2000.0F, 500.0F, 520, 2008.5961, 0.0, -980.94, 595, 794.0964, 1553.1574, -759.06)>
    <InlineData(3, 2000.0F, 1500.0F, 637, 2487.3875, 0.0, 2977.858, 634, 2452.3539, 0.0, 537.1822)>
    Public Sub MapTabsAndRadiosFollowEachOtherAndPlotOnlyOnThatCity(ByVal Index As Integer, ByVal X As Single, ByVal Y As Single,
            ByVal Width As Double, ByVal XSpan As Double, ByVal XZero As Double, ByVal MaxX As Double,
            ByVal Height As Double, ByVal YSpan As Double, ByVal YZero As Double, ByVal MaxY As Double)
        ' Radios and Maps line up by index: 0 is the state map, followed by the three cities.
        Dim Radios = {Main.radSAMap, Main.radLSMap, Main.radSFMap, Main.radLVMap}
        Dim Maps = {Main.PictureBox1, Main.PictureBox4, Main.PictureBox3, Main.picLVHy}
        ' Index Mod 3 + 1 picks a different city first (1 gives 2, 2 gives 3, 3 gives 1). Checking
        ' that radio must select its tab, and selecting tab Index must then check its radio, so
        ' both directions are tested.
        Radios(Index Mod 3 + 1).Checked = True
        Assert.Equal(Index Mod 3 + 1, Main.TabControl1.SelectedIndex)
        Main.TabControl1.SelectedIndex = Index
        Assert.True(Radios(Index).Checked)

        ' The invariant culture keeps a point as the decimal separator in the statement on any
        ' machine.
        Plot(String.Format(Globalization.CultureInfo.InvariantCulture, "AddStaticVehicle(411, {0}, {1}, 10.0, 0.0, 1, 1);", X, Y))

        ' GetCoordX and GetCoordY give the blip's top-left pixel on the city map, and the +2
        ' samples inside it, as StatePixel does on the state map.
        Dim Spot As New Point(Main.GetCoordX(Width, XSpan, XZero, MaxX, X) + 2, Main.GetCoordY(Height, YSpan, YZero, MaxY, Y) + 2)
        AssertColour(Color.Cyan, Maps(Index).Image, Spot)
        ' Every other map still holds its InitialImage, so the plot drew on the selected city
        ' only.
        For Each Other In Maps.Where(Function(Map) Map IsNot Maps(Index))
            Assert.Same(Other.InitialImage, Other.Image)
        Next
    End Sub

    <Fact>
    Public Sub SatelliteStyleShowsAndPlotsOnTheSatelliteMaps()
        ' Satellite style together with the Las Venturas radio shows picLvSat in place of picLVHy.
        Main.radSatellite.Checked = True
        Main.radLVMap.Checked = True
        Assert.True(Main.picLvSat.Visible)
        Assert.False(Main.picLVHy.Visible)

        Plot("CreateVehicle(522, 2000.0, 1500.0, 10.0, 90.0, -1, -1, 60);")

        ' These are the same conversion values as the Las Venturas row of the theory above,
        ' applied to the satellite image.
        Dim Spot As New Point(Main.GetCoordX(637, 2487.3875, 0, 2977.858, 2000) + 2, Main.GetCoordY(634, 2452.3539, 0, 537.1822, 1500) + 2)
        AssertColour(Color.Cyan, Main.picLvSat.Image, Spot)
        Assert.Same(Main.picLVHy.InitialImage, Main.picLVHy.Image)
    End Sub

    <Fact>
    Public Sub BlipSizeOutlineAndOutlineColourApplyToTheNextPlot()
        Main.TabControl2.SelectedTab = Main.TabPage8
        Main.numSwitch.Value = 16
        Main.clrOutline.Color = Color.Red
        ' ShowDialog blocks inside PerformClick, so the answer is armed first. Presetting
        ' clrOutline to red and accepting makes red the outline colour.
        WhenDialogOpens(AddressOf Accept)
        Main.btnOutline.PerformClick()
        Plot(Infernus)

        ' Int floors the scaled position, giving the blip's top-left pixel.
        Dim Corner As New Point(Int(Main.ScaleX(1000)), Int(Main.ScaleY(1000)))
        ' With a blip size of 16, the fill still covers offset (12, 12), and the outline's right
        ' edge falls in columns 15 to 17 past the corner, rows 2 to 13.
        Dim RightEdge As New Rectangle(Corner.X + 15, Corner.Y + 2, 3, 12)
        AssertColour(Color.Cyan, Main.PictureBox1.Image, Corner + New Size(12, 12))
        Assert.True(Shows(Main.PictureBox1.Image, RightEdge, Color.Red))

        ' Plot left TabPage9 selected, so the outline page is selected again before its radio is
        ' clicked.
        Main.TabControl2.SelectedTab = Main.TabPage8
        Main.radOutlineNo.PerformClick()
        Plot(Infernus)
        ' Choosing no outline disables the outline button, and the replot leaves no red on that
        ' edge.
        Assert.False(Main.btnOutline.Enabled)
        Assert.False(Shows(Main.PictureBox1.Image, RightEdge, Color.Red))
    End Sub

    <Fact>
    Public Sub HeightLimitsDrawArrowsAtOrBeyondThemAndSquaresBetween()
        Main.TabControl2.SelectedTab = Main.TabPage8
        Main.radOutlineNo.PerformClick()
        Main.chkAbove.Checked = True
        Main.chkBelow.Checked = True
        Assert.True(Main.numMaxZ.Enabled And Main.numMinZ.Enabled)

        ' The limit boxes keep their starting values, and the three heights are 100, 2.5 and 50.
        Plot("AddStaticVehicle(411, 1000.0, 1000.0, 100.0, 0.0, 1, 1);",
             "AddStaticVehicle(411, -1000.0, 1000.0, 2.5, 0.0, 1, 1);",
             "AddStaticVehicle(411, 0.0, -1000.0, 50.0, 0.0, 1, 1);")

        Dim Map = Main.PictureBox1.Image
        Dim Up As New Point(Int(Main.ScaleX(1000)), Int(Main.ScaleY(1000)))
        Dim Down As New Point(Int(Main.ScaleX(-1000)), Int(Main.ScaleY(1000)))
        Dim Square As New Point(Int(Main.ScaleX(0)), Int(Main.ScaleY(-1000)))
        ' The z 100 vehicle fills a spot 6 pixels below its corner but leaves (1, 1) white, so it
        ' is not drawn as a square.
        AssertColour(Color.Cyan, Map, Up + New Size(4, 6))
        AssertColour(Color.White, Map, Up + New Size(1, 1))
        ' The z 2.5 vehicle mirrors that shape, filling a spot 6 pixels above its corner.
        AssertColour(Color.Cyan, Map, Down + New Size(4, -6))
        AssertColour(Color.White, Map, Down + New Size(1, 1))
        ' The z 50 vehicle is drawn as a square: filled at (1, 1), with nothing 6 pixels above.
        AssertColour(Color.Cyan, Map, Square + New Size(1, 1))
        AssertColour(Color.White, Map, Square + New Size(4, -6))
    End Sub

    <Fact>
    Public Sub ColourChosenForARowColoursOnlyThatModelAndItsOneKeyEntry()
        ' Model 401 appears first, third and fourth, so it owns grid row 0 and model 400 owns row
        ' 1.
        Dim Lines = {"CreateVehicle(401, 1000.0, 1000.0, 10.0, 90.0, -1, -1, 60);",
                     "AddStaticVehicle(400, -1000.0, 1000.0, 10.0, 90.0, 1, 1);",
                     "AddStaticVehicle(401, 0.0, -1000.0, 10.0, 90.0, 1, 1);",
                     "CreateVehicle(401, 1000.0, -1000.0, 10.0, 90.0, -1, -1, 60);"}
        Plot(Lines)
        Main.clrOutline.Color = Color.Red
        WhenDialogOpens(AddressOf Accept)
        ' A click on column 2 of a row opens the same clrOutline dialog, so the preset red is
        ' accepted as row 0's colour and shown in that cell.
        Raise(Main.datSetup, "OnCellClick", New DataGridViewCellEventArgs(2, 0))
        Assert.Equal(Color.Red.ToArgb(), Main.datSetup.Rows(0).Cells(2).Style.BackColor.ToArgb())
        ' The dialog still holds red: cancelling it for the other row or for the outline keeps their colours.
        WhenDialogOpens(AddressOf Cancel)
        Raise(Main.datSetup, "OnCellClick", New DataGridViewCellEventArgs(2, 1))
        Main.TabControl2.SelectedTab = Main.TabPage8
        WhenDialogOpens(AddressOf Cancel)
        Main.btnOutline.PerformClick()

        Plot(Lines)
        ' Only model 401's blips turn red; the model 400 vehicle at (-1000, 1000) stays cyan.
        AssertColour(Color.Red, Main.PictureBox1.Image, StatePixel(1000, 1000))
        AssertColour(Color.Cyan, Main.PictureBox1.Image, StatePixel(-1000, 1000))
        Dim Landstalker As New Point(Int(Main.ScaleX(-1000)), Int(Main.ScaleY(1000)))
        ' There is no red anywhere around that vehicle's corner either, so its outline also kept
        ' its colour.
        Assert.False(Shows(Main.PictureBox1.Image, New Rectangle(Landstalker.X - 1, Landstalker.Y - 1, 11, 11), Color.Red))
        ' A repeated model keeps its first key entry and draws none over the next model's entry.
        AssertColour(Color.Red, Main.PictureBox2.Image, New Point(44, 44))
        AssertColour(Color.Cyan, Main.PictureBox2.Image, New Point(14, 59))
        Assert.False(Shows(Main.PictureBox2.Image, New Rectangle(41, 56, 6, 6), Color.Red))
    End Sub

    <Fact>
    Public Sub ClearResetsTheSelectedMapAndClearAllEveryMapAndTheKey()
        Plot(Infernus)
        ' Clear resets only the selected map, which here is the state map.
        Main.btnClear.PerformClick()
        Assert.Same(Main.PictureBox1.InitialImage, Main.PictureBox1.Image)
        Assert.Equal("The San Andreas map has sucessfully been reset.", Main.lblStatus.Text)

        Main.radLSMap.Checked = True
        ' This Los Santos plot also adds a key entry, so Clear All has both a city map and the key
        ' to reset.
        Plot("AddStaticVehicle(411, 2000.0, -1700.0, 10.0, 90.0, 1, 1);")
        Main.btnClearAll.PerformClick()
        Assert.Same(Main.PictureBox4.InitialImage, Main.PictureBox4.Image)
        Assert.Same(Main.PictureBox2.InitialImage, Main.PictureBox2.Image)
        ' After the reset, the first key entry's spot is white again.
        AssertColour(Color.White, Main.PictureBox2.Image, New Point(14, 44))
        Assert.Equal("All images have sucessfully been reset.", Main.lblStatus.Text)
    End Sub

    <Fact>
    Public Sub SaveImageAndSaveKeyWriteTheChosenFileAndCancelSaysSo()
        ' A fresh folder under the temp path, deleted together with its files at the end.
        Dim Folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Folder)
        Plot(Infernus)

        ' Presetting savOut's file name and then accepting the dialog saves to that path with no
        ' typing.
        Main.savOut.FileName = Path.Combine(Folder, "map.png")
        WhenDialogOpens(AddressOf Accept)
        Main.btnSave.PerformClick()
        Assert.Equal("File successfully saved at: " & Main.savOut.FileName, Main.lblStatus.Text)
        ' Using releases the file, so the folder can be deleted later.
        Using Saved As New Bitmap(Main.savOut.FileName)
            AssertColour(Color.Cyan, Saved, StatePixel(1000, 1000))
        End Using

        Main.savOut.FileName = Path.Combine(Folder, "key.png")
        WhenDialogOpens(AddressOf Accept)
        Main.btnSaveKey.PerformClick()
        Assert.Equal("Key successfully saved at: " & Main.savOut.FileName, Main.lblStatus.Text)
        Using Saved As New Bitmap(Main.savOut.FileName)
            AssertColour(Color.Cyan, Saved, New Point(14, 44))
        End Using

        WhenDialogOpens(AddressOf Cancel)
        Main.btnSave.PerformClick()
        Assert.Equal("Save canceled.", Main.lblStatus.Text)
        Directory.Delete(Folder, True)
    End Sub

    <Fact>
    Public Sub CopyImageAndCopyKeyOfferTheImageToOtherPrograms()
        Plot(Infernus)
        Main.btnCopy.PerformClick()
        Assert.Equal("The San Andreas map has successfully been copied.", Main.lblStatus.Text)
        Assert.Contains("PIXMAP", ClipboardTargets())

        ' Text replaces the copied map image first, so any PIXMAP found next must come from the
        ' key copy.
        Clipboard.SetText("text")
        Main.btnCopyKey.PerformClick()
        Assert.Equal("The key has successfully been copied.", Main.lblStatus.Text)
        Assert.Contains("PIXMAP", ClipboardTargets())
    End Sub

    ''' <summary>
    ''' What the clipboard offers to another X program, read with xclip while this one answers.
    ''' Mono takes the clipboard over once it has handled its own events for a moment.
    ''' </summary>
    Private Shared Function ClipboardTargets() As String
        ' Pumps this program's events for a second, so that Mono takes the clipboard over before
        ' xclip asks.
        Dim Settle = Stopwatch.StartNew()
        While Settle.ElapsedMilliseconds < 1000
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        ' TARGETS asks the clipboard owner which formats it offers.
        Dim Start As New ProcessStartInfo("xclip", "-selection clipboard -o -t TARGETS") With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        Using Reader = Process.Start(Start)
            ' This process owns the clipboard and answers xclip only while its events are pumped.
            ' The output is therefore read asynchronously while events run until xclip exits,
            ' because a blocking read would wait on itself.
            Dim Output = Reader.StandardOutput.ReadToEndAsync()
            While Not Reader.HasExited
                Application.DoEvents()
            End While
            Return Output.Result
        End Using
    End Function

    <Fact>
    Public Sub MovingOverAMapShowsItsWorldCoordinates()
        Cursor.Position = Main.PictureBox1.PointToScreen(New Point(128, 128))
        ' ZoneTests shows pixel (0, 0) reading (-2989.5361, 2989.5361) and pixel 256 reading 0.
        ' Pixel 128 therefore reads half of 2989.5361 on each axis, negative for X and positive
        ' for Y.
        Raise(Main.PictureBox1, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 128, 128, 0))
        Assert.Equal("Coordinates: -1494.76805, 1494.76805", Main.lblCoords.Text)
    End Sub

    <Fact>
    Public Sub LineColourThicknessAndTransparencyShapeTheNextBox()
        Main.TabControl2.SelectedTab = Main.TabPage7
        Main.clrLineColor.Color = Color.Blue
        ' Presetting clrLineColor to blue and accepting the dialog makes blue the line colour.
        WhenDialogOpens(AddressOf Accept)
        Main.btnLineColor.PerformClick()
        Main.numLineThickness.Value = 5
        Main.trkLineTransparency.Value = 128
        ' Setting Value in code raises no Scroll event, so OnScroll is called directly for the
        ' transparency to be taken up.
        Raise(Main.trkLineTransparency, "OnScroll", EventArgs.Empty)

        Raise(Main.PictureBox1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
        ' DrawPen is private, so it is read by reflection after the mouse-down. The assertions
        ' expect alpha 128 from the trackbar and width 5 from the thickness box.
        Dim Box As Pen = Field("DrawPen")
        Assert.Equal(Color.FromArgb(128, Color.Blue).ToArgb(), Box.Color.ToArgb())
        Assert.Equal(5.0F, Box.Width)
        ' The mouse-up ends the box and opens PawnSelector. Cancelling it keeps the test from
        ' blocking and inserts nothing.
        WhenDialogOpens(AddressOf Cancel)
        Raise(Main.PictureBox1, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 50, 50, 0))
    End Sub

    <Fact>
    Public Sub SiteLinkOpensTheAddressAndKeepsTheWindow()
        Dim Record = Path.GetTempFileName()
        ' The stubs folder sits four levels above the test binaries, and putting it first on PATH
        ' lets its programs be found before the system's.
        Dim Stubs = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs"))
        Environment.SetEnvironmentVariable("PATH", Stubs & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        Environment.SetEnvironmentVariable("XDG_OPEN_RECORD", Record)
        ' The plot sets a status that the link click must leave unchanged.
        Plot(Infernus)

        Raise(Main.lblSAMP, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Main.lblSAMP.Links(0)))

        ' The opener runs as another process, so the record file is polled for up to five seconds.
        Dim Wait = Stopwatch.StartNew()
        While File.ReadAllText(Record) = "" AndAlso Wait.ElapsedMilliseconds < 5000
            Threading.Thread.Sleep(50)
        End While
        ' The record must hold the site address followed by a line feed.
        Assert.Equal("http://www.sa-mp.com" & vbLf, File.ReadAllText(Record))
        Assert.True(Main.Visible)
        Assert.Equal("Plotting Result: Success", Main.lblStatus.Text)
    End Sub
End Class
