' Builds the vehicle-name table, resets the per-type arrays, and turns left-button drags on the
' four map tabs into a rubber-band box whose corners are converted to map coordinates. It also
' runs the plotting pass over the text in txtASV. Each tab has two picture boxes, and radHybrid
' decides which one a handler uses. A drag runs StartDrawing on MouseDown, Draw on each MouseMove
' and EndDrawing on MouseUp, and these share StartPoint, StartCoord, EndCoord, DrawREC, DrawPen
' and DrawFlag. EndDrawing passes the ordered, converted bounds to PawnSelector through
' SendCoordsInOrder and then shows PawnSelector modally, while btnUpdate_Click clears the
' counters, counts every line of txtASV, plots the lines in a second pass and writes a summary.
Imports System.Drawing.Drawing2D
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
#Region "Array Functions"
    ''' <summary>
    ''' Fills CarNames by fixed position, so a model's name is found by its index in this list. The
    ''' entries run from 0 to 211, so CarNames needs at least 212 slots or the last assignments
    ''' throw IndexOutOfRangeException.
    ''' </summary>
    Sub UpdateCarsToArray()
        CarNames(0) = "Landstalker"
        CarNames(1) = "Bravura"
        CarNames(2) = "Buffalo"
        CarNames(3) = "Line Runner"
        CarNames(4) = "Perennial"
        CarNames(5) = "Sentinel"
        CarNames(6) = "Dumper"
        CarNames(7) = "Fire Truck"
        CarNames(8) = "Trash"
        CarNames(9) = "Stretch"
        CarNames(10) = "Manana"
        CarNames(11) = "Infernus"
        CarNames(12) = "Voodoo"
        CarNames(13) = "Pony"
        CarNames(14) = "Mule"
        CarNames(15) = "Cheetah"
        CarNames(16) = "Ambulance"
        CarNames(17) = "Levathion"
        CarNames(18) = "Moonbeam"
        CarNames(19) = "Esperanto"
        CarNames(20) = "Taxi"
        CarNames(21) = "Washington"
        CarNames(22) = "Bobcat"
        CarNames(23) = "Mr. Whoopie"
        CarNames(24) = "BF Injection"
        CarNames(25) = "Hunter"
        CarNames(26) = "Premier"
        CarNames(27) = "Enforcer"
        CarNames(28) = "Securicar"
        CarNames(29) = "Banshee"
        CarNames(30) = "Predator"
        CarNames(31) = "Bus"
        CarNames(32) = "Rhino"
        CarNames(33) = "Barracks"
        CarNames(34) = "Hotknife"
        CarNames(35) = "Arctic Truck"
        CarNames(36) = "Previon"
        CarNames(37) = "Coach"
        CarNames(38) = "Cabbie"
        CarNames(39) = "Stallion"
        CarNames(40) = "Rumpo"
        CarNames(41) = "RC Bandit"
        CarNames(42) = "Romero's Hearse"
        CarNames(43) = "Packer"
        CarNames(44) = "Monster (Solid)"
        CarNames(45) = "Admiral"
        CarNames(46) = "Squallo"
        CarNames(47) = "Sea Sparrow"
        CarNames(48) = "Pizza Boy"
        CarNames(49) = "Tram"
        CarNames(50) = "Arctic Truck B"
        CarNames(51) = "Turismo"
        CarNames(52) = "Speeder"
        CarNames(53) = "Reefer"
        CarNames(54) = "Tropic"
        CarNames(55) = "Flatbed"
        CarNames(56) = "Yankee"
        CarNames(57) = "Caddy"
        CarNames(58) = "Solair"
        CarNames(59) = "Topfun"
        CarNames(60) = "Skimmer"
        CarNames(61) = "PCJ600"
        CarNames(62) = "Faggio"
        CarNames(63) = "Freeway"
        CarNames(64) = "RC Baron"
        CarNames(65) = "RC Raider"
        CarNames(66) = "Glendale"
        CarNames(67) = "Oceanic"
        CarNames(68) = "Sanchez"
        CarNames(69) = "Sparrow"
        CarNames(70) = "Patriot"
        CarNames(71) = "Quadbike"
        CarNames(72) = "Coastguard"
        CarNames(73) = "Dinghy"
        CarNames(74) = "Hermes"
        CarNames(75) = "Sabre"
        CarNames(76) = "Rustler"
        CarNames(77) = "ZR350"
        CarNames(78) = "Walton"
        CarNames(79) = "Regina"
        CarNames(80) = "Comet"
        CarNames(81) = "BMX"
        CarNames(82) = "Burrito"
        CarNames(83) = "Camper"
        CarNames(84) = "Marquis"
        CarNames(85) = "Baggage"
        CarNames(86) = "Dozer"
        CarNames(87) = "Maverick"
        CarNames(88) = "VCN Maverick"
        CarNames(89) = "Rancher"
        CarNames(90) = "FBI Rancher"
        CarNames(91) = "Virgo"
        CarNames(92) = "Greenwood"
        CarNames(93) = "Jetmax"
        CarNames(94) = "Hotring"
        CarNames(95) = "Sandking"
        CarNames(96) = "Blista Compact"
        CarNames(97) = "Police Maverick"
        CarNames(98) = "Boxville"
        CarNames(99) = "Benson"
        CarNames(100) = "Mesa"
        CarNames(101) = "RC Goblin"
        CarNames(102) = "Hotring A"
        CarNames(103) = "Hotring B"
        CarNames(104) = "Bloodring A"
        CarNames(105) = "Ranch Lure"
        CarNames(106) = "Super GT"
        CarNames(107) = "Elegant"
        CarNames(108) = "Journey"
        CarNames(109) = "Bike"
        CarNames(110) = "Mountain Bike"
        CarNames(111) = "Beagle"
        CarNames(112) = "Cropduster"
        CarNames(113) = "Stuntplane"
        CarNames(114) = "Petrol Tanker"
        CarNames(115) = "Road Train"
        CarNames(116) = "Nebula"
        CarNames(117) = "Majestic"
        CarNames(118) = "Bucaneer"
        CarNames(119) = "Shamal"
        CarNames(120) = "Hydra"
        CarNames(121) = "FCR900"
        CarNames(122) = "NRG500"
        CarNames(123) = "HPV1000"
        CarNames(124) = "Cement Truck"
        CarNames(125) = "Tow Truck"
        CarNames(126) = "Fortune"
        CarNames(127) = "Cadrona"
        CarNames(128) = "FBI Truck"
        CarNames(129) = "Willard"
        CarNames(130) = "Forklift"
        CarNames(131) = "Tractor"
        CarNames(132) = "Combine Harvester"
        CarNames(133) = "Feltzer"
        CarNames(134) = "Remmington"
        CarNames(135) = "Slamvan"
        CarNames(136) = "Blade"
        CarNames(137) = "Freighter"
        CarNames(138) = "Brown Streak"
        CarNames(139) = "Vortex"
        CarNames(140) = "Vincent"
        CarNames(141) = "Bullet"
        CarNames(142) = "Clover"
        CarNames(143) = "Saddler"
        CarNames(144) = "Ladder Truck"
        CarNames(145) = "Hustler"
        CarNames(146) = "Intruder"
        CarNames(147) = "Primo"
        CarNames(148) = "Cargobob"
        CarNames(149) = "Tampa"
        CarNames(150) = "Sunrise"
        CarNames(151) = "Merit"
        CarNames(152) = "Utility Van"
        CarNames(153) = "Nevada"
        CarNames(154) = "Yosemite"
        CarNames(155) = "Windsor"
        CarNames(156) = "Monster (Stripes)"
        CarNames(157) = "Monster (Dark)"
        CarNames(158) = "Uranus"
        CarNames(159) = "Jester"
        CarNames(160) = "Sultan"
        CarNames(161) = "Stratum"
        CarNames(162) = "Elegy"
        CarNames(163) = "Raindance"
        CarNames(164) = "RC Tiger"
        CarNames(165) = "Flash"
        CarNames(166) = "Tahoma"
        CarNames(167) = "Savanna"
        CarNames(168) = "Bandito"
        CarNames(169) = "Flatbed Trailer"
        CarNames(170) = "Brown Streak Trailer"
        CarNames(171) = "Kart"
        CarNames(172) = "Mower"
        CarNames(173) = "Dune"
        CarNames(174) = "Sweeper"
        CarNames(175) = "Broadway"
        CarNames(176) = "Tornado"
        CarNames(177) = "AT400"
        CarNames(178) = "DFT30"
        CarNames(179) = "Huntley"
        CarNames(180) = "Stafford"
        CarNames(181) = "BF400"
        CarNames(182) = "News Van"
        CarNames(183) = "Tug"
        CarNames(184) = "Petrol Trailer"
        CarNames(185) = "Emporer"
        CarNames(186) = "Wayfarer"
        CarNames(187) = "Euros"
        CarNames(188) = "Hotdog"
        CarNames(189) = "Club"
        CarNames(190) = "Freight Box"
        CarNames(191) = "Arctic Trailer 3"
        CarNames(192) = "Andromeda"
        CarNames(193) = "Dodo"
        CarNames(194) = "RC Camera"
        CarNames(195) = "Launch"
        CarNames(196) = "LS Cop Car"
        CarNames(197) = "SF Cop Car"
        CarNames(198) = "LV Cop Car"
        CarNames(199) = "Police Rancher"
        CarNames(200) = "Picador"
        CarNames(201) = "Swat Van"
        CarNames(202) = "Alpha"
        CarNames(203) = "Phoenix"
        CarNames(204) = "Ghost Glendale"
        CarNames(205) = "Ghost Saddler"
        CarNames(206) = "Baggage Trailer A"
        CarNames(207) = "Baggage Trailer B"
        CarNames(208) = "Access Staircase"
        CarNames(209) = "Black Boxville"
        CarNames(210) = "Farm Plow Trailer"
        CarNames(211) = "Utility Trailer"
    End Sub
    ''' <summary>
    ''' Sets each type's slot to Cyan over 0 through CarTypes inclusive, because a VB For bound is
    ''' included, so ColorArray needs CarTypes + 1 elements.
    ''' </summary>
    Sub NullCarCols()
        Dim i As Integer
        For i = 0 To CarTypes
            ColorArray(i) = Color.Cyan
        Next
    End Sub
    ''' <summary>
    ''' Marks every type as not yet counted, over indices 0 through CarTypes inclusive.
    ''' </summary>
    Sub NullCarOccs()
        Dim i As Integer
        For i = 0 To CarTypes
            CarCounted(i) = False
        Next
    End Sub
    ''' <summary>
    ''' Sets every per-type count back to 0 over the same inclusive range, 0 to CarTypes.
    ''' </summary>
    Sub NullCarCounts()
        Dim i As Integer
        For i = 0 To CarTypes
            CarCounts(i) = 0
        Next
    End Sub
    ''' <summary>
    ''' Resets the counted flags and the counts together; btnUpdate_Click calls this before its
    ''' counting pass so totals from the previous run are not added to the new ones.
    ''' </summary>
    Sub NullAllArrays()
        NullCarOccs()
        NullCarCounts()
    End Sub
#End Region
#Region "Drawing Functions"
    ''' <summary>
    ''' Handles the SA tab: shows the cursor position in map coordinates through MapX and MapY and
    ''' extends the box on whichever of the tab's two picture boxes radHybrid selects. Unlike the
    ''' other three tabs, this handler does not drag-scroll Panel1.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSaSat.MouseMove, PictureBox1.MouseMove
        If radHybrid.Checked = True Then
            Dim mouseCoord As Point
            ' Cursor.Position is in screen coordinates, so PointToClient turns it into pixels
            ' relative to the picture box before conversion.
            mouseCoord = PictureBox1.PointToClient(Cursor.Position)
            lblCoords.Text = "Coordinates: " & (MapX(mouseCoord.X)) & ", " & (MapY(mouseCoord.Y))
            ' This runs on every move, but Draw draws nothing unless a drag opened by StartDrawing
            ' is still in progress.
            Draw(PictureBox1, e.X, e.Y)
        Else
            Dim mouseCoord As Point
            mouseCoord = picSaSat.PointToClient(Cursor.Position)
            lblCoords.Text = "Coordinates: " & (MapX(mouseCoord.X)) & ", " & (MapY(mouseCoord.Y))
            Draw(picSaSat, e.X, e.Y)
        End If
    End Sub
    ''' <summary>
    ''' Only a left-button release, the end of the drag that MouseDown started, closes the box and
    ''' opens the picker.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp, picSaSat.MouseUp
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        If radHybrid.Checked = True Then
            EndDrawing(PictureBox1, e.X, e.Y)
        Else
            EndDrawing(picSaSat, e.X, e.Y)
        End If
    End Sub
    ''' <summary>
    ''' A left press on either SA picture box anchors the box at the press point; other buttons are
    ''' ignored, matching the MouseUp handler.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown, picSaSat.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If radHybrid.Checked = True Then
                StartDrawing(PictureBox1, e.X, e.Y)
            Else
                StartDrawing(picSaSat, e.X, e.Y)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Handles the LS tab: while the left button is held it scrolls Panel1 and extends the box, and
    ''' on every move it shows the cursor in map coordinates. The LS constants here must stay equal
    ''' to those in EndDrawing's case 1 so the shown and sent values agree.
    ''' </summary>
    Private Sub PictureBox4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox4.MouseMove, picLSSat.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim scrollDiffX As Integer
            Dim scrollDiffY As Integer
            ' The offset runs from the cursor back to BarScroll, so a cursor left of BarScroll
            ' gives a positive offset.
            scrollDiffX = BarScroll.X - (e.X)
            scrollDiffY = BarScroll.Y - (e.Y)
            ' AutoScrollPosition reads back negative offsets but is set with positive ones, so
            ' subtracting the read value adds the current scroll to the offset. Example: scrolled
            ' 100 to the right (read as -100), BarScroll.X 50 and e.X 30 give an offset of 20 and
            ' a new position of 20 + 100 = 120.
            Panel1.AutoScrollPosition = New System.Drawing.Point((scrollDiffX) - Panel1.AutoScrollPosition.X, (scrollDiffY) - Panel1.AutoScrollPosition.Y)
        End If
        If radHybrid.Checked = True Then
            Dim mouseCoord As Point
            mouseCoord = PictureBox4.PointToClient(Cursor.Position)
            lblCoords.Text = "Coordinates: " & (MapXPart(737, 2802.6901, 0, 2931.14, mouseCoord.X)) & ", " & (MapYPart(565, 2230.4739, 0, -2779.334, mouseCoord.Y))
            Draw(PictureBox4, e.X, e.Y)
        Else
            Dim mouseCoord As Point
            mouseCoord = picLSSat.PointToClient(Cursor.Position)
            lblCoords.Text = "Coordinates: " & (MapXPart(737, 2802.6901, 0, 2931.14, mouseCoord.X)) & ", " & (MapYPart(565, 2230.4739, 0, -2779.334, mouseCoord.Y))
            Draw(picLSSat, e.X, e.Y)
        End If
    End Sub
    Private Sub PictureBox4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox4.MouseUp, picLSSat.MouseUp
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        If radHybrid.Checked = True Then
            EndDrawing(PictureBox4, e.X, e.Y)
        Else
            EndDrawing(picLSSat, e.X, e.Y)
        End If
    End Sub
    ''' <summary>
    ''' A left press on either LS picture box anchors the box; the conversion applied later depends
    ''' on the selected tab, not on which box was pressed.
    ''' </summary>
    Private Sub PictureBox4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox4.MouseDown, picLSSat.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If radHybrid.Checked = True Then
                StartDrawing(PictureBox4, e.X, e.Y)
            Else
                StartDrawing(picLSSat, e.X, e.Y)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Handles the SF tab with the same drag-scroll and box logic as the LS handler, using SF
    ''' constants that EndDrawing's case 2 repeats and that must change together with them.
    ''' </summary>
    Private Sub PictureBox3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseMove, picSfSat.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim scrollDiffX As Integer
            Dim scrollDiffY As Integer
            scrollDiffX = BarScroll.X - (e.X)
            scrollDiffY = BarScroll.Y - (e.Y)
            Panel1.AutoScrollPosition = New System.Drawing.Point((scrollDiffX) - Panel1.AutoScrollPosition.X, (scrollDiffY) - Panel1.AutoScrollPosition.Y)
        End If
        If radHybrid.Checked = True Then
            Dim mouseCoord As Point
            mouseCoord = PictureBox3.PointToClient(Cursor.Position)
            lblCoords.Text = "Coordinates: " & (MapXPart(520, 2008.5961, 0, -980.94, mouseCoord.X)) & ", " & (MapYPart(595, 794.0964, 1553.1574, -759.061, mouseCoord.Y))
            Draw(PictureBox3, e.X, e.Y)
        Else
            Dim mouseCoord As Point
            mouseCoord = picSfSat.PointToClient(Cursor.Position)
            lblCoords.Text = "Coordinates: " & (MapXPart(520, 2008.5961, 0, -980.94, mouseCoord.X)) & ", " & (MapYPart(595, 794.0964, 1553.1574, -759.061, mouseCoord.Y))
            Draw(picSfSat, e.X, e.Y)
        End If
    End Sub
    Private Sub PictureBox3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseUp, picSfSat.MouseUp
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        If radHybrid.Checked = True Then
            EndDrawing(PictureBox3, e.X, e.Y)
        Else
            EndDrawing(picSfSat, e.X, e.Y)
        End If
    End Sub
    Private Sub PictureBox3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseDown, picSfSat.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If radHybrid.Checked = True Then
                StartDrawing(PictureBox3, e.X, e.Y)
            Else
                StartDrawing(picSfSat, e.X, e.Y)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Handles the LV tab with the same drag-scroll and box logic, using LV constants repeated in
    ''' EndDrawing's case 3. On the hybrid box, the drawn corner comes from the PointToClient result
    ''' rather than from e.X and e.Y.
    ''' </summary>
    Private Sub picLVHy_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picLVHy.MouseMove, picLvSat.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim scrollDiffX As Integer
            Dim scrollDiffY As Integer
            scrollDiffX = BarScroll.X - (e.X)
            scrollDiffY = BarScroll.Y - (e.Y)
            Panel1.AutoScrollPosition = New System.Drawing.Point((scrollDiffX) - Panel1.AutoScrollPosition.X, (scrollDiffY) - Panel1.AutoScrollPosition.Y)
        End If
        If radHybrid.Checked = True Then
            Dim mouseCoord As Point
            mouseCoord = picLVHy.PointToClient(Cursor.Position)
            lblCoords.Text = "Coordinates: " & (MapXPart(637, 2487.3875, 0, 2977.858, mouseCoord.X)) & ", " & (MapYPart(634, 2452.3539, 0, 537.1822, mouseCoord.Y))
            Draw(picLVHy, mouseCoord.X, mouseCoord.Y)
        Else
            Dim mouseCoord As Point
            mouseCoord = picLvSat.PointToClient(Cursor.Position)
            lblCoords.Text = "Coordinates: " & (MapXPart(637, 2487.3875, 0, 2977.858, mouseCoord.X)) & ", " & (MapYPart(634, 2452.3539, 0, 537.1822, mouseCoord.Y))
            Draw(picLvSat, e.X, e.Y)
        End If
    End Sub
    Private Sub picLVHy_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picLVHy.MouseUp, picLvSat.MouseUp
        ' As on the other maps, only a left-button release ends the box.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If radHybrid.Checked = True Then
                EndDrawing(picLVHy, e.X, e.Y)
            Else
                EndDrawing(picLvSat, e.X, e.Y)
            End If
        End If
    End Sub
    Private Sub picLVHy_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picLVHy.MouseDown, picLvSat.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If radHybrid.Checked = True Then
                StartDrawing(picLVHy, e.X, e.Y)
            Else
                StartDrawing(picLvSat, e.X, e.Y)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each radio maps to a fixed tab index, in the order 0 SA, 1 LS, 2 SF, 3 LV. EndDrawing picks
    ''' its conversion by the same indices. CheckedChanged is raised for the radio being unchecked
    ''' too, so only the radio that is now checked selects its tab.
    ''' </summary>
    Private Sub radSAMap_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSAMap.CheckedChanged
        If radSAMap.Checked Then TabControl1.SelectTab(0)
    End Sub
    Private Sub radLSMap_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radLSMap.CheckedChanged
        If radLSMap.Checked Then TabControl1.SelectTab(1)
    End Sub
    Private Sub radSFMap_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSFMap.CheckedChanged
        If radSFMap.Checked Then TabControl1.SelectTab(2)
    End Sub
    Private Sub radLVMap_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radLVMap.CheckedChanged
        If radLVMap.Checked Then TabControl1.SelectTab(3)
    End Sub
    ''' <summary>
    ''' Keeps the radios in step with the tab strip: switching tabs checks the matching radio, whose
    ''' CheckedChanged selects that same tab again, so both agree whichever one the user changes. An
    ''' index above 3 changes no radio.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Select Case TabControl1.SelectedIndex
            Case 0
                radSAMap.Checked = True
            Case 1
                radLSMap.Checked = True
            Case 2
                radSFMap.Checked = True
            Case 3
                radLVMap.Checked = True
        End Select
    End Sub
    ''' <summary>
    ''' Opens a drag: StartPoint anchors the on-screen box for Draw, and StartCoord keeps the same
    ''' pixel for EndDrawing's conversion. The pen is rebuilt here, so colour, thickness and
    ''' transparency changes take effect from the next drag, not during the current one.
    ''' </summary>
    Sub StartDrawing(ByVal PicBox As PictureBox, ByVal X As Integer, ByVal Y As Integer)
        'Looking for Start Draw Loc
        StartPoint.X = X
        StartPoint.Y = Y
        StartCoord.X = X
        StartCoord.Y = Y
        'Create pen to draw
        CreateDrawPen()
        'Set drawing flag
        DrawFlag = True
    End Sub
    ''' <summary>
    ''' Redraws the rubber-band box from StartPoint to (X, Y). Refresh repaints the picture box
    ''' first to wipe the previous rectangle, because drawing done through CreateGraphics is not
    ''' kept when the control repaints.
    ''' </summary>
    Sub Draw(ByVal PicBox As PictureBox, ByVal X As Integer, ByVal Y As Integer)
        'Check if flag is set
        If DrawFlag Then
            'Delete From last draw
            PicBox.Refresh()

            'Go Draw
            If X > StartPoint.X Then
                ' The box is normalised so its width and height are never negative, whichever way
                ' the drag goes. Example: start (50, 40) and cursor (20, 70) give X 20, width 30,
                ' Y 40, height 30.
                DrawREC.X = StartPoint.X
                DrawREC.Width = X - StartPoint.X
            Else
                DrawREC.X = X
                DrawREC.Width = StartPoint.X - X
            End If

            If Y > StartPoint.Y Then
                DrawREC.Y = StartPoint.Y
                DrawREC.Height = Y - StartPoint.Y
            Else
                DrawREC.Y = Y
                DrawREC.Height = StartPoint.Y - Y
            End If
            ' A Graphics from CreateGraphics holds a handle; Using releases it after each move.
            Using Canvas As Graphics = PicBox.CreateGraphics
                Canvas.DrawRectangle(DrawPen, DrawREC)
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Closes a drag and hands its bounds to PawnSelector. Both corners are converted with the
    ''' method chosen by the selected tab: MapX and MapY for tab 0, and MapXPart and MapYPart with
    ''' each tab's own constants for tabs 1 to 3.
    ''' </summary>
    Sub EndDrawing(ByVal Picbox As PictureBox, ByVal X As Integer, ByVal Y As Integer)
        'End Draw
        If DrawFlag Then
            ' Clearing the flag stops Draw from drawing on later mouse moves.
            DrawFlag = False
        End If
        EndCoord.X = X
        EndCoord.Y = Y

        'Conversions
        Dim XStart As Single
        Dim XEnd As Single
        Dim YStart As Single
        Dim YEnd As Single
        ' A tab index outside 0 to 3 matches no case, which leaves all four values at 0.
        Select Case TabControl1.SelectedIndex
            Case 0
                XStart = MapX(StartCoord.X)
                XEnd = MapX(EndCoord.X)
                YStart = MapY(StartCoord.Y)
                YEnd = MapY(EndCoord.Y)
            Case 1
                XStart = MapXPart(737, 2802.6901, 0, 2931.14, StartCoord.X)
                XEnd = MapXPart(737, 2802.6901, 0, 2931.14, EndCoord.X)
                YStart = MapYPart(565, 2230.4739, 0, -2779.334, StartCoord.Y)
                YEnd = MapYPart(565, 2230.4739, 0, -2779.334, EndCoord.Y)
            Case 2
                XStart = MapXPart(520, 2008.5961, 0, -980.94, StartCoord.X)
                XEnd = MapXPart(520, 2008.5961, 0, -980.94, EndCoord.X)
                YStart = MapYPart(595, 794.0964, 1553.1574, -759.061, StartCoord.Y)
                YEnd = MapYPart(595, 794.0964, 1553.1574, -759.061, EndCoord.Y)
            Case 3
                XStart = MapXPart(637, 2487.3875, 0, 2977.858, StartCoord.X)
                XEnd = MapXPart(637, 2487.3875, 0, 2977.858, EndCoord.X)
                YStart = MapYPart(634, 2452.3539, 0, 537.1822, StartCoord.Y)
                YEnd = MapYPart(634, 2452.3539, 0, 537.1822, EndCoord.Y)
        End Select
        ' The bounds are ordered and stored on PawnSelector before its dialog opens, so the dialog
        ' sees this drag's box.
        SendCoordsInOrder(XStart, XEnd, YStart, YEnd)
        ' The previous Graphics and bitmap are disposed before they are replaced, which frees
        ' their GDI handles.
        If CanvasGO IsNot Nothing Then CanvasGO.Dispose()
        If CanvasBMP IsNot Nothing Then CanvasBMP.Dispose()
        ' A fresh white 24-bit canvas the size of the form, built the same way DoNew builds one
        ' for a given size.
        CanvasBMP = New Bitmap(Me.Width, Me.Height, Imaging.PixelFormat.Format24bppRgb)
        CanvasGO = Graphics.FromImage(CanvasBMP)
        CanvasGO.Clear(Color.White)
        ' ShowDialog blocks until PawnSelector closes; only then does Refresh repaint the picture
        ' box and erase the drag rectangle.
        PawnSelector.ShowDialog()
        Picbox.Refresh()
    End Sub
    ''' <summary>
    ''' Disposes the previous pen before replacing it, because each drag creates a new one and a Pen
    ''' holds a GDI handle.
    ''' </summary>
    Sub CreateDrawPen()
        If DrawPen IsNot Nothing Then
            DrawPen.Dispose()
            DrawPen = Nothing
        End If
        ' LineTransparency becomes the alpha channel over LineColor's RGB; Color.FromArgb throws
        ' ArgumentException if the value is outside 0 to 255.
        DrawPen = New Pen(Color.FromArgb(LineTransparency, LineColor), LineThickness)
    End Sub
    ''' <summary>
    ''' Creates the off-screen canvas at the given size and clears it to white.
    ''' </summary>
    Sub DoNew(ByVal Width As Integer, ByVal Height As Integer)
        CanvasBMP = New Bitmap(Width, Height, Imaging.PixelFormat.Format24bppRgb)
        CanvasGO = Graphics.FromImage(CanvasBMP)
        CanvasGO.Clear(Color.White)
    End Sub
    ''' <summary>
    ''' Orders the converted corners into a minimum and a maximum per axis, because a drag can go
    ''' either way and a conversion can reverse an axis. Example: StartX 500 and EndX -200 give MinX
    ''' -200 and MaxX 500; equal values take the Else branch, which gives the same number for both.
    ''' </summary>
    Sub SendCoordsInOrder(ByVal StartX As Single, ByVal EndX As Single, ByVal StartY As Single, ByVal EndY As Single)
        Dim MinY As Single
        Dim MaxX As Single
        Dim MinX As Single
        Dim MaxY As Single

        'Ordering the bounds
        If EndX > StartX Then
            MinX = StartX
            MaxX = EndX
        Else
            MinX = EndX
            MaxX = StartX
        End If

        If EndY > StartY Then
            MinY = StartY
            MaxY = EndY
        Else
            MinY = EndY
            MaxY = StartY
        End If

        'Sending the bounds to PawnSelector for insertion
        PawnSelector.SentMinX = MinX
        PawnSelector.SentMaxX = MaxX
        PawnSelector.SentMinY = MinY
        PawnSelector.SentMaxY = MaxY

    End Sub
    ''' <summary>
    ''' Applies the chosen colour to the line setting and shows it on the button's background as a
    ''' swatch; the new colour reaches the pen at the next drag.
    ''' </summary>
    Private Sub btnLineColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLineColor.Click
        clrLineColor.ShowDialog()
        LineColor = clrLineColor.Color
        btnLineColor.BackColor = clrLineColor.Color
        lblStatus.Text = "Line color has been successfully changed."
    End Sub
    ''' <summary>
    ''' The new thickness, like the transparency below, reaches the pen only when CreateDrawPen runs
    ''' at the start of the next drag.
    ''' </summary>
    Private Sub numLineThickness_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numLineThickness.ValueChanged
        LineThickness = numLineThickness.Value
    End Sub
    Private Sub trkLineTransparency_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trkLineTransparency.Scroll
        LineTransparency = trkLineTransparency.Value
    End Sub
    Private Sub btnOutline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOutline.Click
        lblStatus.Text = "Editing blip outline color."
        ' The dialog is shared with the Blip Color cells, so a cancel must not apply its colour.
        If clrOutline.ShowDialog() <> DialogResult.OK Then Exit Sub
        OutlineColor = clrOutline.Color
        btnOutline.BackColor = clrOutline.Color
        lblStatus.Text = "Blip color has been successfully changed."
    End Sub
    ''' <summary>
    ''' The outline colour button can be used only while the Yes option is chosen; radOutlineNo
    ''' disables it again.
    ''' </summary>
    Private Sub radOutlineYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radOutlineYes.Click
        btnOutline.Enabled = True
    End Sub
    Private Sub radOutlineNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radOutlineNo.Click
        btnOutline.Enabled = False
    End Sub
#End Region
#Region "z Index Getter"
    ''' <summary>
    ''' numMaxZ can be edited only while chkAbove is checked, and numMinZ only while chkBelow is
    ''' checked.
    ''' </summary>
    Private Sub chkAbove_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAbove.CheckedChanged
        If chkAbove.Checked = True Then
            numMaxZ.Enabled = True
        Else
            numMaxZ.Enabled = False
        End If
    End Sub
    Private Sub chkBelow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBelow.CheckedChanged
        If chkBelow.Checked = True Then
            numMinZ.Enabled = True
        Else
            numMinZ.Enabled = False
        End If
    End Sub
#End Region
#Region "Update Rutine"
    ''' <summary>
    ''' Rebuilds the plot from txtASV: resets the shown images, the grid rows, the per-type arrays
    ''' and the counters CarNums and Occ, runs the counting and plotting passes, then reports the
    ''' result.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim TempInt As Integer
        lblStatus.Text = "Plotting vehicles (time is dependent on your cpu speed)..."
        ' On the SA tab, only the picture box for the current view mode is reset to its
        ' InitialImage; PictureBox2 is reset in every case.
        If radSatellite.Checked = True Then
            picSaSat.Image = picSaSat.InitialImage
        Else
            PictureBox1.Image = PictureBox1.InitialImage
        End If
        PictureBox2.Image = PictureBox2.InitialImage
        ' Clearing the grid and the arrays first keeps rows and counts from the previous run out
        ' of this one.
        datSetup.Rows.Clear()
        NullAllArrays()
        CarNums = 0
        Occ = 0
        ' Every line of txtASV is counted before any is plotted, so the row a model gets when it
        ' is first plotted shows all its occurrences. A line that no parser accepts adds nothing
        ' to Occ.
        For TempInt = 0 To (txtASV.Lines.Length - 1)
            ' Each line goes to both counting parsers in turn, so a line in either accepted form
            ' is counted.
            AccCStatement(txtASV.Lines(TempInt))
            AccCStatementEx(txtASV.Lines(TempInt))
        Next
        For TempInt = 0 To (txtASV.Lines.Length - 1)
            ' The second pass gives each line to both SplitStatement variants, in the same order
            ' as the counting pass.
            SplitStatement(txtASV.Lines(TempInt))
            SplitStatementEx(txtASV.Lines(TempInt))
        Next
        ' Occ is still 0 only when no line was accepted, and that is the only path to the failure
        ' report.
        If Occ <> 0 Then
            lblStatus.Text = "Plotting Result: Success"
            ' Vehicles are measured against the 700 limit and types against the 70 limit. In VB, /
            ' is floating-point division, so the percentages are not truncated. Round keeps two
            ' decimals, and Occ = 350 gives 350 / 700 * 100 = 50.
            txtOutput.Text = "Plotting Results:" & Chr(13) & Chr(10) & _
                                "==============================" & Chr(13) & Chr(10) & _
                                Chr(9) & "Total Vehicles Plotted: " & Occ & " / 700  (" & System.Math.Round(Occ / 700 * 100, 2) & "%)" & Chr(13) & Chr(10) & _
                                Chr(9) & "Vehicle Types Plotted: " & CarNums & " / 70 (" & System.Math.Round(CarNums / 70 * 100, 2) & "%)" & Chr(13) & Chr(10) & _
                                "==============================" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                                "SA:MP Limit Data:" & Chr(13) & Chr(10) & _
                                Chr(9) & "Maximum Types Allowed: 70" & Chr(13) & Chr(10) & _
                                Chr(9) & "Max vehicles allowed: 700" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                                "©2007 Galtaro of SA:MP"
            ' Whatever the outcome, the plot output tab is brought to the front so the result text
            ' is visible.
            tabOutput.SelectTab(tabPlotOutput)
        Else
            lblStatus.Text = "Plotting Result: Failed"
            txtOutput.Text = "Plotting Results:" & Chr(13) & Chr(10) & "ERROR: No valid data to plot."
            tabOutput.SelectTab(tabPlotOutput)
        End If

    End Sub
#End Region
End Class
