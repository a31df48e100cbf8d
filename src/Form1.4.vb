' Reads one script line that calls AddStaticVehicle and pulls out the model number and the X, Y
' and Z position. It then plots a blip in that model's ColorArray colour on each map view whose
' radio button is checked, with a shape chosen by comparing Z against numMaxZ and numMinZ. State
' shared across calls lives on the form. CarCounted and CarNums track which models already have a
' datSetup row and a legend entry. The NewPic, NewLSPic, NewSFPic, NewLVPic and Key bitmaps are
' put back into their picture boxes, so each call draws over what earlier calls left.
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Parses with a small state machine over the text after the call name. Characters collect in
    ''' CurrObject until a comma, and each comma stores the collected text into the next field:
    ''' state 0 is the model, 1 is X, 2 is Y and 3 is Z. Fields never reached keep 0, so a line with
    ''' fewer than four commas still plots, with the missing values at zero.
    ''' </summary>
    Public Sub SplitStatement(ByVal Line As String)
        Dim CState As Integer = 0
        Dim VehicleID As Integer = 0
        Dim PosX As Single, PosY As Single, PosZ As Single
        Dim CurrObject As String = Nothing
        Dim Drawer As Pen = Nothing, br As SolidBrush
        Dim G1 As Graphics, G2 As Graphics, G5 As Graphics, G3 As Graphics, G4 As Graphics
        ' In VB, comparing a String = Nothing is also True for an empty string, so blank lines
        ' leave here as well as Nothing.
        If Line = Nothing Then Exit Sub
        ' The test ignores case (CompareMethod.Text), and lines without the call text are skipped
        ' entirely, so no row, blip or legend entry is added.
        If InStr(Line, "AddStaticVehicle(", CompareMethod.Text) < 1 Then Exit Sub
        ' Removes every occurrence (count -1) of the call text, leaving the argument list and
        ' whatever trails it, for example "411, 10.0, -20.5, 3.0, 90.0, 1, 1); // car".
        Dim simplerline As String = Replace(Line, "AddStaticVehicle(", Nothing, 1, -1, CompareMethod.Binary)
        ' Dropping all spaces turns that example into "411,10.0,-20.5,3.0,90.0,1,1);//car", so
        ' each field is a bare number between commas.
        Dim editLine As String = Replace(simplerline, " ", Nothing, 1, -1, CompareMethod.Binary)
        For CPos As Integer = 0 To editLine.Length - 1
            ' A slash or NUL before the fourth comma abandons the whole line without plotting, so
            ' a line commented out with a leading "//" is skipped at once. In the example above
            ' the loop has already left at the Z comma, so the trailing "//car" is never reached.
            If editLine.Chars(CPos) = "/" Or editLine.Chars(CPos) = Chr(0) Then
                Exit Sub
            End If
            ' Every non-comma character, including a leading "-" or ".", is appended to the
            ' current field text.
            If editLine.Chars(CPos) <> "," Then
                CurrObject += editLine.Chars(CPos)
            Else
                ' Upgrade state machine
                Select Case CState
                    Case 0 ' We have getting vehicle id
                        ' Val reads the leading number of the field text, so "411" gives 411 and
                        ' text that does not start with a number gives 0.
                        VehicleID = Val(CurrObject)
                        CurrObject = vbNullString
                    Case 1 ' getting x
                        PosX = Val(CurrObject)
                        CurrObject = vbNullString
                    Case 2 'getting y
                        PosY = Val(CurrObject)
                        CurrObject = vbNullString
                    Case 3 ' getting z
                        PosZ = Val(CurrObject)
                        CurrObject = vbNullString
                        ' Leaving at the fourth comma ignores every argument after Z, such as
                        ' 90.0,1,1 in the example, and also skips the CState increment below.
                        Exit For
                End Select
                ' CState advances once per comma; because of the Exit For above it never needs a
                ' case beyond 3.
                CState += 1
            End If
        Next
        ' Only model numbers 400 to 612 are handled. The offset VehicleID - 400 (0 to 212) indexes
        ' CarCounted, CarNames, CarCounts and ColorArray, so 411 uses index 11. Any other number,
        ' including the 0 left by a line with no usable first field, draws nothing.
        If VehicleID - 400 >= 0 And VehicleID - 400 <= 212 Then
            Dim Row() As String
            ' NewModel is read before CarCounted is set, so the legend block further down still
            ' knows that this call introduced the model.
            Dim NewModel As Boolean = Not CarCounted(VehicleID - 400)
            If NewModel Then
                ' The row holds the model number, its name, an empty cell and the CarCounts value
                ' as it stands at this moment.
                Row = New String() {CStr(VehicleID), CarNames(VehicleID - 400), Nothing, CStr(CarCounts(VehicleID - 400))}
                datSetup.Rows.Add(Row)
                CarCounted(VehicleID - 400) = True
                ' CarNums is used as the new row's index before it is incremented, so it is taken
                ' to equal the number of rows already in datSetup. The colour column of that row
                ' is painted with the model's ColorArray colour.
                SetCellBackColor(datSetup, CarNums, clmColor.Index, ColorArray(VehicleID - 400))
                ' After the increment, CarNums counts the distinct models seen, starting at 1 for
                ' the first, and that count is the slot number the legend Select Case uses.
                CarNums += 1
            End If
            ' One brush in the model's colour serves the blip on every checked map and the legend
            ' swatch.
            br = New SolidBrush(ColorArray(VehicleID - 400))
            ' All four map bitmaps get a Graphics object whether or not their map is checked, and
            ' all four are disposed together at the end.
            G1 = Graphics.FromImage(NewPic)
            G2 = Graphics.FromImage(NewLSPic)
            G3 = Graphics.FromImage(NewSFPic)
            G5 = Graphics.FromImage(NewLVPic)
            ' Only G1 is set to bicubic; the other map graphics draw their backgrounds with the
            ' default interpolation mode.
            G1.InterpolationMode = InterpolationMode.HighQualityBicubic
            If radSAMap.Checked Then
                If radSatellite.Checked Then
                    ' The background is copied from whichever box, satellite or not, is showing
                    ' and scaled to 512 x 512. The blip is then drawn on top of it.
                    G1.DrawImage(picSaSat.Image, 0, 0, 512, 512)
                Else
                    G1.DrawImage(PictureBox1.Image, 0, 0, 512, 512)
                End If
                ' The above test is checked first, so when numMaxZ is not above numMinZ, a Z that
                ' meets both limits gets the above shape. VB's And evaluates both sides, so
                ' numMaxZ is read even when chkAbove is off.
                If chkAbove.Checked And PosZ >= Convert.ToSingle(numMaxZ.Value) Then
                    ' An above-limit blip is an upward triangle with its apex at the scaled point
                    ' and its base BlipSize lower. With BlipSize 6 and scaled point (100, 200),
                    ' the vertices are (100, 206), (103, 200) and (106, 206).
                    Dim bottom = New Point(CInt(ScaleX(PosX)), CInt(ScaleY(PosY) + BlipSize))
                    Dim right = New Point(CInt(ScaleX(PosX) + BlipSize), CInt(ScaleY(PosY) + BlipSize))
                    Dim top = New Point(CInt(0.5 * BlipSize + ScaleX(PosX)), CInt(ScaleY(PosY)))
                    Dim MyArray() As Point = {bottom, top, right}
                    G1.FillPolygon(br, MyArray)
                    If radOutlineYes.Checked Then
                        Drawer = New Pen(OutlineColor)
                        G1.DrawPolygon(Drawer, MyArray)
                    End If
                ElseIf chkBelow.Checked And PosZ <= Convert.ToSingle(numMinZ.Value) Then
                    ' A below-limit blip mirrors that: the top edge is BlipSize higher and the
                    ' apex points down at the scaled point, giving (100, 194), (103, 200) and
                    ' (106, 194) for the same example.
                    Dim Top = New Point(CInt(ScaleX(PosX)), CInt(ScaleY(PosY) - BlipSize))
                    Dim Right = New Point(CInt(ScaleX(PosX) + BlipSize), CInt(ScaleY(PosY) - BlipSize))
                    Dim Bottom = New Point(CInt(0.5 * BlipSize + ScaleX(PosX)), CInt(ScaleY(PosY)))
                    Dim MyArray() As Point = {Top, Bottom, Right}
                    G1.FillPolygon(br, MyArray)
                    If radOutlineYes.Checked Then
                        Drawer = New Pen(OutlineColor)
                        G1.DrawPolygon(Drawer, MyArray)
                    End If
                Else
                    ' Otherwise a BlipSize square is drawn with its top-left corner at the scaled
                    ' point, so it extends right of and below the position.
                    Dim CoordX As Single = ScaleX(PosX), CoordY As Single = ScaleY(PosY), Size As Single = BlipSize
                    G1.FillRectangle(br, CoordX, CoordY, Size, Size)
                    If radOutlineYes.Checked Then
                        ' A new outline pen in OutlineColor is made in whichever branch runs;
                        ' Drawer stays Nothing when radOutlineYes is not checked.
                        Drawer = New Pen(OutlineColor)
                        G1.DrawRectangle(Drawer, CoordX, CoordY, Size, Size)
                    End If
                End If
                ' The updated bitmap goes back into the box its background was read from, and
                ' Invalidate makes that box repaint.
                If radSatellite.Checked Then
                    picSaSat.Image = NewPic
                    picSaSat.Invalidate()
                Else
                    PictureBox1.Image = NewPic
                    PictureBox1.Invalidate()
                End If
            End If
            ' Each map block is tested on its own, so every checked map gets a blip from the same
            ' line.
            If radLSMap.Checked Then
                If radSatellite.Checked Then
                    G2.DrawImage(picLSSat.Image, 0, 0, 737, 565)
                Else
                    G2.DrawImage(PictureBox4.Image, 0, 0, 737, 565)
                End If
                ' This view uses GetCoordX and GetCoordY, passing its 737 x 565 bitmap size and
                ' fixed constants, instead of ScaleX and ScaleY. The same triangle and square
                ' rules then apply at Xorg and Yorg.
                Dim Xorg As Single = GetCoordX(737, 2802.6901, 0, 2931.14, PosX)
                Dim Yorg As Single = GetCoordY(565, 2230.4739, 0, -2779.334, PosY)
                If chkAbove.Checked And PosZ >= Convert.ToSingle(numMaxZ.Value) Then
                    Dim lower = New Point(CInt(Xorg), CInt(Yorg + BlipSize))
                    Dim right = New Point(CInt(Xorg + BlipSize), CInt(Yorg + BlipSize))
                    Dim middle = New Point(CInt(0.5 * BlipSize + Xorg), CInt(Yorg))
                    Dim MyArray() As Point = {lower, middle, right}
                    G2.FillPolygon(br, MyArray)
                    If radOutlineYes.Checked Then
                        Drawer = New Pen(OutlineColor)
                        G2.DrawPolygon(Drawer, MyArray)
                    End If
                ElseIf chkBelow.Checked And PosZ <= Convert.ToSingle(numMinZ.Value) Then
                    Dim Top = New Point(CInt(Xorg), CInt(Yorg - BlipSize))
                    Dim Right = New Point(CInt(Xorg + BlipSize), CInt(Yorg - BlipSize))
                    Dim Bottom = New Point(CInt(0.5 * BlipSize + Xorg), CInt(Yorg))
                    Dim MyArray() As Point = {Top, Bottom, Right}
                    G2.FillPolygon(br, MyArray)
                    If radOutlineYes.Checked Then
                        Drawer = New Pen(OutlineColor)
                        G2.DrawPolygon(Drawer, MyArray)
                    End If
                Else
                    G2.FillRectangle(br, Xorg, Yorg, BlipSize, BlipSize)
                    If radOutlineYes.Checked Then
                        Drawer = New Pen(OutlineColor)
                        G2.DrawRectangle(Drawer, Xorg, Yorg, BlipSize, BlipSize)
                    End If
                End If
                If radSatellite.Checked Then
                    picLSSat.Image = NewLSPic
                    picLSSat.Invalidate()
                Else
                    PictureBox4.Image = NewLSPic
                    PictureBox4.Invalidate()
                End If
            End If
            If radSFMap.Checked Then
                If radSatellite.Checked Then
                    G3.DrawImage(picSfSat.Image, 0, 0, 520, 595)
                Else
                    G3.DrawImage(PictureBox3.Image, 0, 0, 520, 595)
                End If
                ' Same pattern as above, on a 520 x 595 bitmap with this view's own constants.
                Dim CoordX As Single = GetCoordX(520, 2008.5961, 0, -980.94, PosX)
                Dim CoordY As Single = GetCoordY(595, 794.0964, 1553.1574, -759.06, PosY)
                If chkAbove.Checked And PosZ >= Convert.ToSingle(numMaxZ.Value) Then
                    Dim lower = New Point(CInt(CoordX), CInt(CoordY + BlipSize))
                    Dim right = New Point(CInt(CoordX + BlipSize), CInt(CoordY + BlipSize))
                    Dim middle = New Point(CInt(0.5 * BlipSize + CoordX), CInt(CoordY))
                    Dim MyArray() As Point = {lower, middle, right}
                    G3.FillPolygon(br, MyArray)
                    If radOutlineYes.Checked Then
                        Drawer = New Pen(OutlineColor)
                        G3.DrawPolygon(Drawer, MyArray)
                    End If
                ElseIf chkBelow.Checked And PosZ <= Convert.ToSingle(numMinZ.Value) Then
                    Dim Top = New Point(CInt(CoordX), CInt(CoordY - BlipSize))
                    Dim Right = New Point(CInt(CoordX + BlipSize), CInt(CoordY - BlipSize))
                    Dim Bottom = New Point(CInt(0.5 * BlipSize + CoordX), CInt(CoordY))
                    Dim MyArray() As Point = {Top, Bottom, Right}
                    G3.FillPolygon(br, MyArray)
                    If radOutlineYes.Checked Then
                        Drawer = New Pen(OutlineColor)
                        G3.DrawPolygon(Drawer, MyArray)
                    End If
                Else
                    G3.FillRectangle(br, CoordX, CoordY, BlipSize, BlipSize)
                    If radOutlineYes.Checked Then
                        Drawer = New Pen(OutlineColor)
                        G3.DrawRectangle(Drawer, CoordX, CoordY, BlipSize, BlipSize)
                    End If
                End If
                If radSatellite.Checked Then
                    picSfSat.Image = NewSFPic
                    picSfSat.Invalidate()
                Else
                    PictureBox3.Image = NewSFPic
                    PictureBox3.Invalidate()
                End If
            End If
            If radLVMap.Checked Then
                If radSatellite.Checked Then
                    G5.DrawImage(picLvSat.Image, 0, 0, 637, 634)
                Else
                    G5.DrawImage(picLVHy.Image, 0, 0, 637, 634)
                End If
                ' Same pattern again, on a 637 x 634 bitmap with this view's constants.
                Dim CoordX As Single = GetCoordX(637, 2487.3875, 0, 2977.858, PosX)
                Dim CoordY As Single = GetCoordY(634, 2452.3539, 0, 537.1822, PosY)
                If chkAbove.Checked And PosZ >= Convert.ToSingle(numMaxZ.Value) Then
                    Dim lower = New Point(CInt(CoordX), CInt(CoordY + BlipSize))
                    Dim right = New Point(CInt(CoordX + BlipSize), CInt(CoordY + BlipSize))
                    Dim middle = New Point(CInt(0.5 * BlipSize + CoordX), CInt(CoordY))
                    Dim MyArray() As Point = {lower, middle, right}
                    G5.FillPolygon(br, MyArray)
                    If radOutlineYes.Checked Then
                        Drawer = New Pen(OutlineColor)
                        G5.DrawPolygon(Drawer, MyArray)
                    End If
                ElseIf chkBelow.Checked And PosZ <= Convert.ToSingle(numMinZ.Value) Then
                    Dim Top = New Point(CInt(CoordX), CInt(CoordY - BlipSize))
                    Dim Right = New Point(CInt(CoordX + BlipSize), CInt(CoordY - BlipSize))
                    Dim Bottom = New Point(CInt(0.5 * BlipSize + CoordX), CInt(CoordY))
                    Dim MyArray() As Point = {Top, Bottom, Right}
                    G5.FillPolygon(br, MyArray)
                    If radOutlineYes.Checked Then
                        Drawer = New Pen(OutlineColor)
                        G5.DrawPolygon(Drawer, MyArray)
                    End If
                Else
                    G5.FillRectangle(br, CoordX, CoordY, BlipSize, BlipSize)
                    If radOutlineYes.Checked Then
                        Drawer = New Pen(OutlineColor)
                        G5.DrawRectangle(Drawer, CoordX, CoordY, BlipSize, BlipSize)
                    End If
                End If
                If radSatellite.Checked Then
                    picLvSat.Image = NewLVPic
                    picLvSat.Invalidate()
                Else
                    picLVHy.Image = NewLVPic
                    picLVHy.Invalidate()
                End If
            End If
            ' The legend gets an entry only when a model is first seen, in the slot of its CarNums.
            ' Like the maps, it draws over its own earlier image so existing entries stay.
            If NewModel Then
                G4 = Graphics.FromImage(Key)
                G4.InterpolationMode = InterpolationMode.HighQualityBicubic
                ' The legend background is redrawn at 340 x 375 from the box's current image
                ' before the new swatch is added.
                G4.DrawImage(PictureBox2.Image, 0, 0, 340, 375)
                ' Legend slots form four columns of 19 rows. For slot n, the column is (n-1)\19
                ' and the row is (n-1) Mod 19, giving XPos = 10 + 83*column and YPos = 40 +
                ' 15*row. So slot 21 lands at (93, 55) and slot 70 at (259, 220).
                Select Case CarNums
                    Case 1
                        XPos = 10
                        YPos = 40
                    Case 2
                        XPos = 10
                        YPos = 55
                    Case 3
                        XPos = 10
                        YPos = 70
                    Case 4
                        XPos = 10
                        YPos = 85
                    Case 5
                        XPos = 10
                        YPos = 100
                    Case 6
                        XPos = 10
                        YPos = 115
                    Case 7
                        XPos = 10
                        YPos = 130
                    Case 8
                        XPos = 10
                        YPos = 145
                    Case 9
                        XPos = 10
                        YPos = 160
                    Case 10
                        XPos = 10
                        YPos = 175
                    Case 11
                        XPos = 10
                        YPos = 190
                    Case 12
                        XPos = 10
                        YPos = 205
                    Case 13
                        XPos = 10
                        YPos = 220
                    Case 14
                        XPos = 10
                        YPos = 235
                    Case 15
                        XPos = 10
                        YPos = 250
                    Case 16
                        XPos = 10
                        YPos = 265
                    Case 17
                        XPos = 10
                        YPos = 280
                    Case 18
                        XPos = 10
                        YPos = 295
                    Case 19
                        XPos = 10
                        YPos = 310
                    Case 20
                        XPos = 93
                        YPos = 40
                    Case 21
                        XPos = 93
                        YPos = 55
                    Case 22
                        XPos = 93
                        YPos = 70
                    Case 23
                        XPos = 93
                        YPos = 85
                    Case 24
                        XPos = 93
                        YPos = 100
                    Case 25
                        XPos = 93
                        YPos = 115
                    Case 26
                        XPos = 93
                        YPos = 130
                    Case 27
                        XPos = 93
                        YPos = 145
                    Case 28
                        XPos = 93
                        YPos = 160
                    Case 29
                        XPos = 93
                        YPos = 175
                    Case 30
                        XPos = 93
                        YPos = 190
                    Case 31
                        XPos = 93
                        YPos = 205
                    Case 32
                        XPos = 93
                        YPos = 220
                    Case 33
                        XPos = 93
                        YPos = 235
                    Case 34
                        XPos = 93
                        YPos = 250
                    Case 35
                        XPos = 93
                        YPos = 265
                    Case 36
                        XPos = 93
                        YPos = 280
                    Case 37
                        XPos = 93
                        YPos = 295
                    Case 38
                        XPos = 93
                        YPos = 310
                    Case 39
                        XPos = 176
                        YPos = 40
                    Case 40
                        XPos = 176
                        YPos = 55
                    Case 41
                        XPos = 176
                        YPos = 70
                    Case 42
                        XPos = 176
                        YPos = 85
                    Case 43
                        XPos = 176
                        YPos = 100
                    Case 44
                        XPos = 176
                        YPos = 115
                    Case 45
                        XPos = 176
                        YPos = 130
                    Case 46
                        XPos = 176
                        YPos = 145
                    Case 47
                        XPos = 176
                        YPos = 160
                    Case 48
                        XPos = 176
                        YPos = 175
                    Case 49
                        XPos = 176
                        YPos = 190
                    Case 50
                        XPos = 176
                        YPos = 205
                    Case 51
                        XPos = 176
                        YPos = 220
                    Case 52
                        XPos = 176
                        YPos = 235
                    Case 53
                        XPos = 176
                        YPos = 250
                    Case 54
                        XPos = 176
                        YPos = 265
                    Case 55
                        XPos = 176
                        YPos = 280
                    Case 56
                        XPos = 176
                        YPos = 295
                    Case 57
                        XPos = 176
                        YPos = 310
                    Case 58
                        XPos = 259
                        YPos = 40
                    Case 59
                        XPos = 259
                        YPos = 55
                    Case 60
                        XPos = 259
                        YPos = 70
                    Case 61
                        XPos = 259
                        YPos = 85
                    Case 62
                        XPos = 259
                        YPos = 100
                    Case 63
                        XPos = 259
                        YPos = 115
                    Case 64
                        XPos = 259
                        YPos = 130
                    Case 65
                        XPos = 259
                        YPos = 145
                    Case 66
                        XPos = 259
                        YPos = 160
                    Case 67
                        XPos = 259
                        YPos = 175
                    Case 68
                        XPos = 259
                        YPos = 190
                    Case 69
                        XPos = 259
                        YPos = 205
                    Case 70
                        XPos = 259
                        YPos = 220
                End Select
                ' For a slot above 70 no case matches, and XPos and YPos keep whatever values they
                ' already held. The swatch is a fixed 8 x 8 square in the model's colour.
                G4.FillRectangle(br, XPos, YPos, 8, 8)
                Dim ff As New Font("Times New Roman", 10, FontStyle.Regular)
                ' The model name is drawn in black, 10-point, 12 pixels right of and 2 pixels
                ' above the swatch's corner.
                G4.DrawString(CarNames(VehicleID - 400), ff, Brushes.Black, XPos + 12, YPos - 2)
                Dim Drawer2 As New Pen(OutlineColor)
                ' Unlike the map blips, the legend swatch is always outlined, whatever
                ' radOutlineYes says.
                G4.DrawRectangle(Drawer2, XPos, YPos, 8, 8)
                ' Putting Key back into PictureBox2 makes it the background that the next new
                ' model's legend redraw starts from.
                PictureBox2.Image = Key
                PictureBox2.Invalidate()
                ' The font, pen and legend Graphics are created only for a new model and are
                ' released here.
                ff.Dispose()
                Drawer2.Dispose()
                G4.Dispose()
            End If
            ' The map graphics, the brush and the outline pen are released here on every path through
            ' the range check, including when their map was not selected.
            G1.Dispose()
            G2.Dispose()
            G3.Dispose()
            G5.Dispose()
            br.Dispose()
            ' Drawer is Nothing whenever no outline was drawn, so it is disposed only when set.
            If Drawer IsNot Nothing Then Drawer.Dispose()
        End If
    End Sub
End Class
