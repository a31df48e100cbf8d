' Reads text lines that contain CreateVehicle( or AddStaticVehicle( calls, tallies how often each
' model id from 400 to 612 appears, and plots one blip per CreateVehicle line on the map image
' picked by the radio buttons, in hybrid or satellite style. AccCStatement and AccCStatementEx
' only count: they raise CarCounts and the shared Occ total. SplitStatementEx reads the model id
' and the x, y and z fields, adds a datSetup row and a legend entry the first time a model
' appears, then draws a square or a triangle depending on z and the height limits. A new row shows
' CarCounts as it stands at that moment, so the counting subs have to see the lines before the
' drawing sub for the total to be complete. Blips and legend entries build up because each draw
' starts from the picture box's current image and writes back into the same form-level bitmap,
' while the button handlers reset one map, reset every image, or copy the selected map to the
' clipboard.
Option Explicit On
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Control passes from parsing, to the 400 to 612 range check, to the first-sighting table and
    ''' legend work, and then to drawing on whichever map radio buttons are checked. A line that
    ''' fails parsing or the range check changes nothing.
    ''' </summary>
    Public Sub SplitStatementEx(ByVal Line As String)
        'This sub cuts down the string from an input file and grabs the x, y and z coords as well as the model id.
        'next, it searches for the model, then draws a blip on the map using the x and y cooords as a reference point.

        'Initialise variables
        Dim Position As Integer
        ' Model stays 0 when the line has no comma, so the range check below fails and nothing is
        ' drawn.
        Dim Model As Integer = 0
        ' Any field not closed by a comma keeps its 0. For example, "CreateVehicle(411,10,20)"
        ' sets Model 411 and X 10, but "20)" is never followed by a comma, so Y and Z stay 0 and
        ' the blip goes at (10, 0).
        Dim X, Y, Z As Single
        ' Holds the characters of the field being read. Concatenating onto Nothing behaves like
        ' concatenating onto an empty string, and the variable is set back to Nothing after each
        ' field is read.
        Dim CheckText As String = Nothing

        '=================================================================

        If Line = Nothing Then Exit Sub
        ' The check just above also exits on an empty string, because VB compares Nothing and ""
        ' as equal. InStr with CompareMethod.Text ignores case and returns 0 when the text is
        ' absent.
        If InStr(Line, "CreateVehicle(", CompareMethod.Text) < 1 Then Exit Sub
        ' Removing the prefix leaves only the argument list. For example, "CreateVehicle(411,
        ' 1500.5, -1200.0, 13.5, 0.0, 1, 1, 60);" becomes "411, 1500.5, -1200.0, 13.5, 0.0, 1, 1,
        ' 60);".
        Dim SimplerLine As String = Replace(Expression:=Line, Find:="CreateVehicle(", Replacement:="", Start:=1)
        ' With spaces gone, each field is a bare number. The example becomes
        ' "411,1500.5,-1200.0,13.5,0.0,1,1,60);".
        Dim EditLine As String = Replace(Expression:=SimplerLine, Find:=" ", Replacement:="")

        For i As Integer = 0 To EditLine.Length - 1

            ' A slash or NUL met before the fourth comma ends the whole sub, so that line draws
            ' nothing. Once Z has been read the loop has already ended, so later slashes are never
            ' examined.
            If EditLine(i) = "/" Or EditLine(i) = Chr(0) Then Exit Sub

            If Not EditLine(i) = "," Then
                CheckText = CheckText & EditLine(i)
            Else
                ' Position counts the commas seen so far, and the fields are taken in the order
                ' model, X, Y, Z. The example gives Model 411, X 1500.5, Y -1200 and Z 13.5.
                Select Case Position
                    Case 0
                        ' Val reads the leading number and ignores any trailing text. CInt then
                        ' rounds it to an Integer.
                        Model = CInt(Val(CheckText))
                        CheckText = Nothing
                    Case 1
                        X = CSng(Val(CheckText))
                        CheckText = Nothing

                    Case 2
                        Y = CSng(Val(CheckText))
                        CheckText = Nothing

                    Case 3
                        Z = CSng(Val(CheckText))
                        CheckText = Nothing
                        ' Exit For leaves the loop, not just the Select, so the remaining fields
                        ' are never read.
                        Exit For
                End Select
                ' This line is reached only after fields 0 to 2, because field 3 exits the loop
                ' first.
                Position += 1

            End If



        Next
        'isolate the model id
        '=================================================================

        'Get car, draw car.
        If Model - 400 >= 0 And Model - 400 <= 212 Then
            ' Subtracting 400 maps model ids 400 to 612 onto indexes 0 to 212 of CarCounted,
            ' CarNames, CarCounts and ColorArray; for example, 411 becomes index 11. CarCounted
            ' marks models that already have a row and a legend entry.
            Dim NewModel As Boolean = Not CarCounted(Model - 400)
            If NewModel Then


                ' The row holds the model id, its name, an empty cell that is coloured below, and
                ' the count text read from CarCounts right now.
                Dim Row() As String = {CType(Model, String), CarNames(Model - 400), Nothing, CType(CarCounts(Model - 400), String)}
                Me.datSetup.Rows.Add(Row)
                CarCounted(Model - 400) = True
                ' CarNums is read before it is raised, so it holds the number of models added
                ' earlier. That equals the zero-based index of the new row when rows reach
                ' datSetup only through this sub.
                SetCellBackColor(datSetup, CarNums, clmColor.Index, ColorArray(Model - 400))
                ' After this increment CarNums is the 1-based legend slot that the Select Case
                ' further down turns into a position.
                CarNums = CarNums + 1
            End If

            ' One brush in the model's colour from ColorArray serves every map and the legend. It
            ' is disposed at the end of the block.
            Dim BrushIn As New SolidBrush(ColorArray(Model - 400))

            ' A Graphics object is opened on all four bitmaps on every call that passes the range
            ' check, even for maps that are not selected. All four are disposed together at the
            ' end.
            Dim MapSA As Graphics = Graphics.FromImage(NewPic)
            Dim MapLS As Graphics = Graphics.FromImage(NewLSPic)
            Dim MapSF As Graphics = Graphics.FromImage(NewSFPic)
            Dim MapLV As Graphics = Graphics.FromImage(NewLVPic)

            MapSA.InterpolationMode = InterpolationMode.HighQualityBicubic
            If Me.radSAMap.Checked = True Then

                If Me.radSatellite.Checked = True Then
                    ' The drawing starts from whatever image the box shows now. After the first
                    ' draw that is NewPic itself, so earlier blips stay, and after a reset it is
                    ' the InitialImage again. The image is stretched to 512 by 512.
                    MapSA.DrawImage(Me.picSaSat.Image, 0, 0, 512, 512)

                Else

                    MapSA.DrawImage(Me.PictureBox1.Image, 0, 0, 512, 512)
                End If

                ' The above test comes first, so a z that passes both tests gets the above shape.
                ' Both limits are converted to Single before they are compared.
                If Me.chkAbove.Checked = True And Z >= CSng(Me.numMaxZ.Value) Then

                    Dim Point1 As Point
                    Dim Point2 As Point
                    Dim Point3 As Point
                    ' This gives a triangle that points up, with its apex at the scaled point and
                    ' its base BlipSize lower. For example, with BlipSize 6 and the scaled point
                    ' at (100, 200), the corners are (100, 206), (103, 200) and (106, 206).
                    Point1 = New Point(CInt(ScaleX(X)), CInt(ScaleY(Y) + BlipSize))
                    Point2 = New Point(CInt(ScaleX(X) + BlipSize), CInt(ScaleY(Y) + BlipSize))
                    Point3 = New Point(CInt(0.5 * BlipSize + ScaleX(X)), CInt(ScaleY(Y)))

                    ' The order left base, apex, right base traces the outline around the triangle
                    ' without crossing.
                    Dim PointArray() = {Point1, Point3, Point2}

                    'define the points of the triangle
                    MapSA.FillPolygon(BrushIn, PointArray)

                    If Me.radOutlineYes.Checked = True Then
                        Dim PenIn As New Pen(OutlineColor)
                        MapSA.DrawPolygon(PenIn, PointArray)

                    End If

                ElseIf Me.chkBelow.Checked = True And Z <= CSng(Me.numMinZ.Value) Then

                    Dim Point1 As Point
                    Dim Point2 As Point
                    Dim Point3 As Point
                    ' The base sits BlipSize above the apex, so the triangle points down. With the
                    ' same numbers the corners are (100, 194), (103, 200) and (106, 194).
                    Point1 = New Point(CInt(ScaleX(X)), CInt(ScaleY(Y) - BlipSize))
                    Point2 = New Point(CInt(ScaleX(X) + BlipSize), CInt(ScaleY(Y) - BlipSize))
                    Point3 = New Point(CInt(0.5 * BlipSize + ScaleX(X)), CInt(ScaleY(Y)))

                    Dim PointArray() = {Point1, Point3, Point2}

                    'define the points of the triangle
                    MapSA.FillPolygon(BrushIn, PointArray)

                    If Me.radOutlineYes.Checked = True Then
                        Dim PenIn As New Pen(OutlineColor)
                        MapSA.DrawPolygon(PenIn, PointArray)

                    End If
                Else
                    ' The square's top-left corner sits at the scaled point, and it extends
                    ' BlipSize to the right and down.
                    Dim X1, Y1, Size As Single

                    X1 = ScaleX(X)
                    Y1 = ScaleY(Y)
                    Size = CSng(BlipSize)
                    MapSA.FillRectangle(BrushIn, X1, Y1, Size, Size)
                    If Me.radOutlineYes.Checked = True Then
                        Dim PenIn As New Pen(OutlineColor)
                        MapSA.DrawRectangle(PenIn, X1, Y1, Size, Size)

                    End If

                End If

                If Me.radSatellite.Checked = True Then
                    ' Putting NewPic back into the box makes it the base for the next call's
                    ' DrawImage. Invalidate asks the box to repaint.
                    Me.picSaSat.Image = NewPic
                    Me.picSaSat.Invalidate()

                Else
                    Me.PictureBox1.Image = NewPic

                    Me.PictureBox1.Invalidate()

                End If

            End If

            If Me.radLSMap.Checked = True Then
                If Me.radSatellite.Checked = True Then
                    ' The 737 by 565 size matches the width and height passed first to GetCoordX
                    ' and GetCoordY below.
                    MapLS.DrawImage(Me.picLSSat.Image, 0, 0, 737, 565)

                Else
                    MapLS.DrawImage(Me.PictureBox4.Image, 0, 0, 737, 565)

                End If


                Dim X1, Y1 As Single
                ' The first argument of GetCoordX is this map's width and the first argument of
                ' GetCoordY is its height. The San Fierro and Las Venturas sections follow the
                ' same pattern with 520 by 595 and 637 by 634.
                X1 = GetCoordX(737, 2802.6901, 0, 2931.14, X)
                Y1 = GetCoordY(565, 2230.4739, 0, -2779.334, Y)
                If Me.chkAbove.Checked = True And Z >= CSng(Me.numMaxZ.Value) Then

                    Dim Point1 As Point
                    Dim Point2 As Point
                    Dim Point3 As Point
                    ' The shapes are the same as on the whole map, only anchored at X1 and Y1
                    ' instead of at the ScaleX and ScaleY results.
                    Point1 = New Point(CInt(X1), CInt(Y1 + BlipSize))
                    Point2 = New Point(CInt(X1 + BlipSize), CInt(Y1 + BlipSize))
                    Point3 = New Point(CInt(0.5 * BlipSize + X1), CInt(Y1))

                    Dim PointArray() = {Point1, Point3, Point2}

                    'define the points of the triangle
                    MapLS.FillPolygon(BrushIn, PointArray)

                    If Me.radOutlineYes.Checked = True Then
                        Dim PenIn As New Pen(OutlineColor)
                        MapLS.DrawPolygon(PenIn, PointArray)

                    End If

                ElseIf Me.chkBelow.Checked = True And Z <= CSng(Me.numMinZ.Value) Then

                    Dim Point1 As Point
                    Dim Point2 As Point
                    Dim Point3 As Point
                    Point1 = New Point(CInt(X1), CInt(Y1 - BlipSize))
                    Point2 = New Point(CInt(X1 + BlipSize), CInt(Y1 - BlipSize))
                    Point3 = New Point(CInt(0.5 * BlipSize + X1), CInt(Y1))

                    Dim PointArray() = {Point1, Point3, Point2}

                    'define the points of the triangle
                    MapLS.FillPolygon(BrushIn, PointArray)

                    If Me.radOutlineYes.Checked = True Then
                        Dim PenIn As New Pen(OutlineColor)
                        MapLS.DrawPolygon(PenIn, PointArray)

                    End If
                Else

                    ' The rectangle branch here passes BlipSize directly, where the whole-map
                    ' branch first converted it to Single.
                    MapLS.FillRectangle(BrushIn, X1, Y1, BlipSize, BlipSize)
                    If Me.radOutlineYes.Checked = True Then
                        Dim PenIn As New Pen(OutlineColor)
                        MapLS.DrawRectangle(PenIn, X1, Y1, BlipSize, BlipSize)

                    End If

                End If

                If Me.radSatellite.Checked = True Then
                    ' The box now holds NewLSPic, so the next call builds on top of this image.
                    Me.picLSSat.Image = NewLSPic

                    Me.picLSSat.Invalidate()
                Else
                    Me.PictureBox4.Image = NewLSPic

                    Me.PictureBox4.Invalidate()
                End If


            End If

            If Me.radSFMap.Checked = True Then
                If Me.radSatellite.Checked = True Then

                    ' The base is again the box's current image, stretched to the 520 by 595 size
                    ' used for the coordinate conversion below.
                    MapSF.DrawImage(Me.picSfSat.Image, 0, 0, 520, 595)
                Else

                    MapSF.DrawImage(Me.PictureBox3.Image, 0, 0, 520, 595)
                End If


                Dim X1, Y1 As Single
                ' X1 and Y1 land in this map's pixel space and feed the same three shape choices
                ' as the other maps.
                X1 = GetCoordX(520, 2008.5961, 0, -980.94, X)
                Y1 = GetCoordY(595, 794.0964, 1553.1574, -759.06, Y)
                If Me.chkAbove.Checked = True And Z >= CSng(Me.numMaxZ.Value) Then

                    Dim Point1 As Point
                    Dim Point2 As Point
                    Dim Point3 As Point
                    Point1 = New Point(CInt(X1), CInt(Y1 + BlipSize))
                    Point2 = New Point(CInt(X1 + BlipSize), CInt(Y1 + BlipSize))
                    Point3 = New Point(CInt(0.5 * BlipSize + X1), CInt(Y1))

                    Dim PointArray() = {Point1, Point3, Point2}

                    'define the points of the triangle
                    MapSF.FillPolygon(BrushIn, PointArray)

                    If Me.radOutlineYes.Checked = True Then
                        Dim PenIn As New Pen(OutlineColor)
                        MapSF.DrawPolygon(PenIn, PointArray)

                    End If

                ElseIf Me.chkBelow.Checked = True And Z <= CSng(Me.numMinZ.Value) Then

                    Dim Point1 As Point
                    Dim Point2 As Point
                    Dim Point3 As Point
                    Point1 = New Point(CInt(X1), CInt(Y1 - BlipSize))
                    Point2 = New Point(CInt(X1 + BlipSize), CInt(Y1 - BlipSize))
                    Point3 = New Point(CInt(0.5 * BlipSize + X1), CInt(Y1))

                    Dim PointArray() = {Point1, Point3, Point2}

                    'define the points of the triangle
                    MapSF.FillPolygon(BrushIn, PointArray)

                    If Me.radOutlineYes.Checked = True Then
                        Dim PenIn As New Pen(OutlineColor)
                        MapSF.DrawPolygon(PenIn, PointArray)

                    End If
                Else

                    MapSF.FillRectangle(BrushIn, X1, Y1, BlipSize, BlipSize)
                    If Me.radOutlineYes.Checked = True Then
                        Dim PenIn As New Pen(OutlineColor)
                        MapSF.DrawRectangle(PenIn, X1, Y1, BlipSize, BlipSize)

                    End If

                End If

                If Me.radSatellite.Checked = True Then
                    ' The box takes NewSFPic, so later calls keep adding to the same bitmap.
                    Me.picSfSat.Image = NewSFPic
                    Me.picSfSat.Invalidate()
                Else
                    Me.PictureBox3.Image = NewSFPic

                    Me.PictureBox3.Invalidate()

                End If

            End If

            If Me.radLVMap.Checked = True Then

                If Me.radSatellite.Checked = True Then
                    ' The base is the box's current image, stretched to the 637 by 634 size used
                    ' by the conversion below.
                    MapLV.DrawImage(Me.picLvSat.Image, 0, 0, 637, 634)

                Else
                    MapLV.DrawImage(Me.picLVHy.Image, 0, 0, 637, 634)

                End If

                Dim X1, Y1 As Single
                ' These positions are computed for the 637 by 634 image.
                X1 = GetCoordX(637, 2487.3875, 0, 2977.858, X)
                Y1 = GetCoordY(634, 2452.3539, 0, 537.1822, Y)
                If Me.chkAbove.Checked = True And Z >= CSng(Me.numMaxZ.Value) Then

                    Dim Point1 As Point
                    Dim Point2 As Point
                    Dim Point3 As Point
                    Point1 = New Point(CInt(X1), CInt(Y1 + BlipSize))
                    Point2 = New Point(CInt(X1 + BlipSize), CInt(Y1 + BlipSize))
                    Point3 = New Point(CInt(0.5 * BlipSize + X1), CInt(Y1))

                    Dim PointArray() = {Point1, Point3, Point2}

                    'define the points of the triangle
                    MapLV.FillPolygon(BrushIn, PointArray)

                    If Me.radOutlineYes.Checked = True Then
                        Dim PenIn As New Pen(OutlineColor)
                        MapLV.DrawPolygon(PenIn, PointArray)

                    End If

                ElseIf Me.chkBelow.Checked = True And Z <= CSng(Me.numMinZ.Value) Then

                    Dim Point1 As Point
                    Dim Point2 As Point
                    Dim Point3 As Point
                    Point1 = New Point(CInt(X1), CInt(Y1 - BlipSize))
                    Point2 = New Point(CInt(X1 + BlipSize), CInt(Y1 - BlipSize))
                    Point3 = New Point(CInt(0.5 * BlipSize + X1), CInt(Y1))

                    Dim PointArray() = {Point1, Point3, Point2}

                    'define the points of the triangle
                    MapLV.FillPolygon(BrushIn, PointArray)

                    If Me.radOutlineYes.Checked = True Then
                        Dim PenIn As New Pen(OutlineColor)
                        MapLV.DrawPolygon(PenIn, PointArray)

                    End If
                Else
                    MapLV.FillRectangle(BrushIn, X1, Y1, BlipSize, BlipSize)
                    If Me.radOutlineYes.Checked = True Then
                        Dim PenIn As New Pen(OutlineColor)
                        MapLV.DrawRectangle(PenIn, X1, Y1, BlipSize, BlipSize)

                    End If

                End If

                If Me.radSatellite.Checked = True Then

                    ' The box takes NewLVPic, so later calls build on it.
                    Me.picLvSat.Image = NewLVPic

                    Me.picLvSat.Invalidate()
                Else

                    Me.picLVHy.Image = NewLVPic
                    Me.picLVHy.Invalidate()
                End If

            End If

            ' The legend gets an entry only when a model is first seen. It is redrawn from the
            ' picture in PictureBox2, so its entries build up in the same way as the map blips.
            If NewModel Then
                ' The legend bitmap Key is drawn on only when a model is seen for the first time.
                Dim Keys As Graphics = Graphics.FromImage(Key)

                Keys.InterpolationMode = InterpolationMode.HighQualityBicubic
                ' The existing legend is copied in at 340 by 375 before the new entry is added on
                ' top.
                Keys.DrawImage(Me.PictureBox2.Image, 0, 0, 340, 375)

                ' Slots 1 to 19 sit at x 40, slots 20 to 38 at x 140, and slots 39 to 50 at x 240.
                ' Within each column, y starts at 40 and steps by 15; for example, slot 21 lands
                ' at (140, 55). A slot above 50 matches no case, so XPos and YPos keep the values
                ' they last held.
                Select Case CarNums
                    Case 1
                        XPos = 40
                        YPos = 40
                    Case 2
                        XPos = 40
                        YPos = 55
                    Case 3
                        XPos = 40
                        YPos = 70
                    Case 4
                        XPos = 40
                        YPos = 85
                    Case 5
                        XPos = 40
                        YPos = 100
                    Case 6
                        XPos = 40
                        YPos = 115
                    Case 7
                        XPos = 40
                        YPos = 130
                    Case 8
                        XPos = 40
                        YPos = 145
                    Case 9
                        XPos = 40
                        YPos = 160
                    Case 10
                        XPos = 40
                        YPos = 175
                    Case 11
                        XPos = 40
                        YPos = 190
                    Case 12
                        XPos = 40
                        YPos = 205
                    Case 13
                        XPos = 40
                        YPos = 220
                    Case 14
                        XPos = 40
                        YPos = 235
                    Case 15
                        XPos = 40
                        YPos = 250
                    Case 16
                        XPos = 40
                        YPos = 265
                    Case 17
                        XPos = 40
                        YPos = 280
                    Case 18
                        XPos = 40
                        YPos = 295
                    Case 19
                        XPos = 40
                        YPos = 310
                    Case 20
                        XPos = 140
                        YPos = 40
                    Case 21
                        XPos = 140
                        YPos = 55
                    Case 22
                        XPos = 140
                        YPos = 70
                    Case 23
                        XPos = 140
                        YPos = 85
                    Case 24
                        XPos = 140
                        YPos = 100
                    Case 25
                        XPos = 140
                        YPos = 115
                    Case 26
                        XPos = 140
                        YPos = 130
                    Case 27
                        XPos = 140
                        YPos = 145
                    Case 28
                        XPos = 140
                        YPos = 160
                    Case 29
                        XPos = 140
                        YPos = 175
                    Case 30
                        XPos = 140
                        YPos = 190
                    Case 31
                        XPos = 140
                        YPos = 205

                    Case 32
                        XPos = 140
                        YPos = 220

                    Case 33
                        XPos = 140
                        YPos = 235

                    Case 34
                        XPos = 140
                        YPos = 250

                    Case 35
                        XPos = 140
                        YPos = 265

                    Case 36
                        XPos = 140
                        YPos = 280

                    Case 37
                        XPos = 140
                        YPos = 295

                    Case 38
                        XPos = 140
                        YPos = 310

                    Case 39
                        XPos = 240
                        YPos = 40

                    Case 40
                        XPos = 240
                        YPos = 55
                    Case 41
                        XPos = 240
                        YPos = 70

                    Case 42
                        XPos = 240
                        YPos = 85

                    Case 43
                        XPos = 240
                        YPos = 100

                    Case 44
                        XPos = 240
                        YPos = 115

                    Case 45
                        XPos = 240
                        YPos = 130

                    Case 46
                        XPos = 240
                        YPos = 145

                    Case 47
                        XPos = 240
                        YPos = 160

                    Case 48
                        XPos = 240
                        YPos = 175

                    Case 49
                        XPos = 240
                        YPos = 190
                    Case 50
                        XPos = 240
                        YPos = 205

                End Select
                ' Each entry is an 8 by 8 swatch in the model's colour with an outline, and the
                ' model name is written 12 pixels to its right and 2 pixels higher.
                Keys.FillRectangle(BrushIn, XPos, YPos, 8, 8)
                Dim Font As New Font("Arial", 8, FontStyle.Italic)
                Keys.DrawString(CarNames(Model - 400), Font, Brushes.Black, XPos + 12, YPos - 2)
                Dim PenIn2 As New Pen(OutlineColor)

                Keys.DrawRectangle(PenIn2, XPos, YPos, 8, 8)
                ' Handing Key back to PictureBox2 makes it the base for the next legend entry.
                Me.PictureBox2.Image = Key
                Me.PictureBox2.Invalidate()
                Font.Dispose()
                PenIn2.Dispose()
                Keys.Dispose()
            End If
            ' All four Graphics objects and the brush are released here. The Key graphics, font
            ' and pen were already released inside the first-sighting branch.
            MapSA.Dispose()
            MapLS.Dispose()
            MapSF.Dispose()
            MapLV.Dispose()
            BrushIn.Dispose()
        End If


    End Sub
    ''' <summary>
    ''' Counts AddStaticVehicle lines by their first field only. Occ is shared with AccCStatementEx
    ''' and is checked before it is raised, so at most 70 lines are counted across both subs.
    ''' </summary>
    Public Sub AccCStatement(ByVal Line As String)
        'Used to count the number of occurances each vehicle is used on the map.
        'Depreciated, use accCStatementEX instead
        If Occ >= 70 Then Exit Sub
        ' Model stays 0 when no comma appears, and then the range test below leaves both the count
        ' and Occ unchanged.
        Dim Model As Integer = 0
        Dim CheckText As String = Nothing
        If Line = Nothing Then Exit Sub
        If InStr(Line, "AddStaticVehicle(", CompareMethod.Text) < 1 Then Exit Sub


        Dim SimplerLine As String = Replace(Expression:=Line, Find:="AddStaticVehicle(", Replacement:="", Start:=1)
        Dim EditLine As String = Replace(Expression:=SimplerLine, Find:=" ", Replacement:="")
        For i As Integer = 0 To EditLine.Length - 1

            ' A slash or NUL before the first comma drops the line without counting it.
            If EditLine(i) = "/" Or EditLine(i) = Chr(0) Then Exit Sub

            If Not EditLine(i) = "," Then
                CheckText = CheckText & EditLine(i)
            Else
                ' Only the first field is read. For example, "AddStaticVehicle(560, 1.0, 2.0,
                ' ...)" yields 560, which raises CarCounts(160).
                Model = CInt(Val(CheckText))
                CheckText = Nothing
                Exit For
            End If

        Next
        ' Only a model from 400 to 612 raises Occ, so a line with no comma or another model is
        ' not counted and does not use up the limit.
        If Model - 400 >= 0 And Model - 400 <= 212 Then
            Occ = Occ + 1
            CarCounts(Model - 400) = CarCounts(Model - 400) + 1
        End If


    End Sub
    ''' <summary>
    ''' Works the same way as AccCStatement but matches CreateVehicle( lines, the same lines
    ''' SplitStatementEx draws. Both subs raise the one shared Occ total, so together they count at
    ''' most 70 lines, and counts reaching CarCounts before drawing show up in the table.
    ''' </summary>
    Public Sub AccCStatementEx(ByVal Line As String)
        'Counts the number of occurances of an entry. Used to generate the Vehicles Used table.
        If Occ >= 70 Then Exit Sub
        Dim Model As Integer = 0
        Dim CheckText As String = Nothing
        If Line = Nothing Then Exit Sub
        ' As in the drawing sub, the search ignores case, and a line without the call leaves the
        ' counts unchanged.
        If InStr(Line, "CreateVehicle(", CompareMethod.Text) < 1 Then Exit Sub

        Dim SimplerLine As String = Replace(Expression:=Line, Find:="CreateVehicle(", Replacement:="", Start:=1)
        Dim EditLine As String = Replace(Expression:=SimplerLine, Find:=" ", Replacement:="")

        For i As Integer = 0 To EditLine.Length - 1

            ' A slash or NUL before the first comma leaves the line uncounted.
            If EditLine(i) = "/" Or EditLine(i) = Chr(0) Then Exit Sub

            If Not EditLine(i) = "," Then
                CheckText = CheckText & EditLine(i)
            Else
                ' The model id is the first field, so "CreateVehicle(522,..." raises
                ' CarCounts(122) and Occ by one.
                Model = CInt(Val(CheckText))
                CheckText = Nothing
                Exit For
            End If

        Next
        ' Ids outside 400 to 612 neither count nor use up the 70-line limit.
        If Model - 400 >= 0 And Model - 400 <= 212 Then
            Occ = Occ + 1
            CarCounts(Model - 400) = CarCounts(Model - 400) + 1
        End If


    End Sub

    ''' <summary>
    ''' After a reset the box shows its InitialImage, so the next SplitStatementEx call draws from
    ''' that image and earlier blips on that map are gone.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        'Resets the currently selected map
        Dim MapName As String = Nothing
        ' Hybrid selects PictureBox1, PictureBox4, PictureBox3 and picLVHy. Any other state goes
        ' to the satellite boxes, while SplitStatementEx makes the same choice by testing
        ' radSatellite.
        If Me.radHybrid.Checked = True Then
            If Me.radSAMap.Checked = True Then
                Me.PictureBox1.Image = Me.PictureBox1.InitialImage
                MapName = "San Andreas"
            End If
            If Me.radLSMap.Checked = True Then
                Me.PictureBox4.Image = Me.PictureBox4.InitialImage
                MapName = "Los Santos"
            End If
            If Me.radSFMap.Checked = True Then
                Me.PictureBox3.Image = Me.PictureBox3.InitialImage
                MapName = "San Fierro"
            End If
            If Me.radLVMap.Checked = True Then
                Me.picLVHy.Image = Me.picLVHy.InitialImage
                MapName = "Las Venturas"
            End If
        Else
            If Me.radSAMap.Checked = True Then
                Me.picSaSat.Image = Me.picSaSat.InitialImage
                MapName = "San Andreas"
            End If
            If Me.radLSMap.Checked = True Then
                Me.picLSSat.Image = Me.picLSSat.InitialImage
                MapName = "Los Santos"
            End If
            If Me.radSFMap.Checked = True Then
                Me.picSfSat.Image = Me.picSfSat.InitialImage
                MapName = "San Fierro"
            End If
            If Me.radLVMap.Checked = True Then
                Me.picLvSat.Image = Me.picLvSat.InitialImage
                MapName = "Las Venturas"
            End If
        End If
        ' MapName is Nothing when no map radio button is checked, and then the message has a blank
        ' name.
        Me.lblStatus.Text = "The " & MapName & " map has sucessfully been reset."
    End Sub

    ''' <summary>
    ''' Every map box and the legend go back to their InitialImage. This handler does not touch
    ''' CarCounted, CarNums, CarCounts or the datSetup rows.
    ''' </summary>
    Private Sub btnClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearAll.Click
        'Resets every map and the key
        Me.PictureBox1.Image = Me.PictureBox1.InitialImage
        ' PictureBox2 is the legend, so the next first-sighting entry is drawn onto its initial
        ' image.
        Me.PictureBox2.Image = Me.PictureBox2.InitialImage
        Me.PictureBox3.Image = Me.PictureBox3.InitialImage
        Me.PictureBox4.Image = Me.PictureBox4.InitialImage
        Me.picLVHy.Image = Me.picLVHy.InitialImage
        Me.picSaSat.Image = Me.picSaSat.InitialImage
        Me.picSfSat.Image = Me.picSfSat.InitialImage
        Me.picLSSat.Image = Me.picLSSat.InitialImage
        Me.picLvSat.Image = Me.picLvSat.InitialImage
        Me.lblStatus.Text = "All images have sucessfully been reset."
    End Sub

    ''' <summary>
    ''' Copies whatever image the selected box currently shows, blips included, chosen by the same
    ''' hybrid and satellite split used for reset.
    ''' </summary>
    Public Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        'Copies the currently selected map to the clipboard
        Dim MapName As String = Nothing
        If Me.radHybrid.Checked = True Then
            If Me.radSAMap.Checked = True Then
                Clipboard.SetImage(Me.PictureBox1.Image)
                MapName = "San Andreas"
            End If
            If Me.radLSMap.Checked = True Then
                Clipboard.SetImage(Me.PictureBox4.Image)
                MapName = "Los Santos"
            End If
            If Me.radSFMap.Checked = True Then
                Clipboard.SetImage(Me.PictureBox3.Image)
                MapName = "San Fierro"
            End If
            If Me.radLVMap.Checked = True Then
                Clipboard.SetImage(Me.picLVHy.Image)
                MapName = "Las Venturas"
            End If
        Else
            If Me.radSAMap.Checked = True Then
                Clipboard.SetImage(Me.picSaSat.Image)
                MapName = "San Andreas"
            End If
            If Me.radLSMap.Checked = True Then
                Clipboard.SetImage(Me.picLSSat.Image)
                MapName = "Los Santos"
            End If
            If Me.radSFMap.Checked = True Then
                Clipboard.SetImage(Me.picSfSat.Image)
                MapName = "San Fierro"
            End If
            If Me.radLVMap.Checked = True Then
                Clipboard.SetImage(Me.picLvSat.Image)
                MapName = "Las Venturas"
            End If
        End If
        ' As with reset, the name is blank when no map radio button is checked.
        Me.lblStatus.Text = "The " & MapName & " map has successfully been copied."
    End Sub


End Class
