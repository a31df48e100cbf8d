' Converts between world coordinates and pixel positions on map images, and stores per-vehicle
' colours from the setup grid. ScaleX/ScaleY and MapX/MapY are exact inverses around a 512-pixel
' square whose centre (256, 256) is world origin, with Y flipped because screen Y grows downward.
' MapXPart/MapYPart and GetCoordX/GetCoordY do the same for an arbitrary-sized image bounded by a
' maximum coordinate. The load handler saves each picture's starting image before anything is
' drawn, and grid clicks write a chosen colour both to the cell and to ColorArray.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With no return type the Double comes back boxed as Object. Example: ScaleX(0) gives 256
    ''' (centre) and ScaleX(5979.0722) gives 768.
    ''' </summary>
    Public Function ScaleX(ByVal X As Double)
        Dim convert As Double
        convert = (X * 512 / 5979.0722) + 256
        Return convert
    End Function
    Public Function ScaleY(ByVal Y As Double)
        Dim convert As Double
        ' Y is negated so positive world Y moves up the image: ScaleY(5979.0722) gives -256,
        ' ScaleY(0) gives 256.
        convert = (-Y * 512 / 5979.0722) + 256
        Return convert
    End Function

    Public Function MapX(ByVal X As Double)
        Dim convert As Double
        ' Undoes ScaleX, so MapX(ScaleX(x)) returns x; pixel 256 maps back to 0.
        convert = (X - 256) / 512 * 5979.0722
        Return convert
    End Function
    Public Function MapY(ByVal Y As Double)
        Dim convert As Double
        ' Dividing by -512 undoes the flip in ScaleY, so pixel 0 gives +5979.0722.
        convert = (Y - 256) / -512 * 5979.0722
        Return convert
    End Function

    Public Function MapXPart(ByVal MapLength As Double, ByVal DistanceBetweenPoints As Double, ByVal DistanceToZero As Double, ByVal MaxX As Double, ByVal ConvertX As Double)
        Dim convert As Double
        ' A pixel at MapLength returns MaxX and a pixel at 0 returns MaxX minus the span
        ' (DistanceBetweenPoints + DistanceToZero). Example: length 100, span 200, MaxX 50, pixel
        ' 25 gives -25*2+50 = 0. A zero MapLength divides Double by zero, giving infinity or NaN,
        ' not an exception.
        convert = ((ConvertX - MapLength) / MapLength * (DistanceBetweenPoints + DistanceToZero)) + MaxX
        Return convert
    End Function

    Public Function MapYPart(ByVal MapHeight As Double, ByVal DistanceBetweenPoints As Double, ByVal DistanceToZero As Double, ByVal MaxY As Double, ByVal ConvertY As Double)
        Dim convert As Double
        ' Like MapXPart but the negative divisor flips Y, so pixel 0 returns MaxY plus the span
        ' and MapHeight returns MaxY.
        convert = ((ConvertY - MapHeight) / -MapHeight * (DistanceBetweenPoints + DistanceToZero)) + MaxY
        Return convert
    End Function

    Public Function GetCoordX(ByVal Length As Double, ByVal DistanceBetweenPoints As Double, ByVal DistanceToZero As Double, ByVal MaxX As Double, ByVal X As Double)
        'Reverse of MapXPart
        Dim GetX As Double
        ' Int truncates toward negative infinity, so round trips can land one pixel low. Example:
        ' length 100, span 200, MaxX 50, X 0 gives Int(-25+100) = 75.
        GetX = Int(((X - MaxX) * Length / (DistanceBetweenPoints + DistanceToZero)) + Length)
        Return GetX
    End Function

    Public Function GetCoordY(ByVal Width As Double, ByVal DistanceBetweenPoints As Double, ByVal DistanceToZero As Double, ByVal MaxY As Double, ByVal Y As Double)
        'Reverse of MapYPart
        Dim GetY As Double
        ' Negative Width reverses the flip of MapYPart; the result is truncated by Int like
        ' GetCoordX.
        GetY = Int(((Y - MaxY) * -Width / (DistanceBetweenPoints + DistanceToZero)) + Width)
        Return GetY
    End Function

    Private Sub numSwitch_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numSwitch.ValueChanged
        ' Keeps BlipSize in step with the spinner; the decimal value narrows to BlipSize's type.
        BlipSize = numSwitch.Value
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each picture's starting image is saved as InitialImage so later code can restore it
        ' after drawing.
        PictureBox1.InitialImage = PictureBox1.Image
        PictureBox2.InitialImage = PictureBox2.Image
        PictureBox3.InitialImage = PictureBox3.Image
        PictureBox4.InitialImage = PictureBox4.Image
        picLVHy.InitialImage = picLVHy.Image
        picSaSat.InitialImage = picSaSat.Image
        picLSSat.InitialImage = picLSSat.Image
        picSfSat.InitialImage = picSfSat.Image
        picLvSat.InitialImage = picLvSat.Image
        ' The key is drawn on a copy, so the picture's InitialImage stays blank for Update Cars and
        ' Clear All Images to restore.
        Key = New Bitmap(PictureBox2.Image)
        ' Setting the spinner raises ValueChanged only if it differs from its current value, which
        ' then sets BlipSize.
        numSwitch.Value = 8
        UpdateCarsToArray() 'Sets the array up initially
        NullAllArrays()
        NullCarCols()
        Panel2.AutoScroll = True
        Panel3.AutoScroll = True
        Panel4.AutoScroll = True
        PictureBox3.SizeMode = PictureBoxSizeMode.AutoSize
        PictureBox4.SizeMode = PictureBoxSizeMode.AutoSize
        picLVHy.SizeMode = PictureBoxSizeMode.AutoSize
        picLSSat.SizeMode = PictureBoxSizeMode.AutoSize
        picSfSat.SizeMode = PictureBoxSizeMode.AutoSize
        picLvSat.SizeMode = PictureBoxSizeMode.AutoSize
        ' Painting everything in WM_PAINT into a double buffer, and redrawing on resize, keeps
        ' large redraws from flickering.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.ResizeRedraw, True)
    End Sub

    Private Sub lblSAMP_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblSAMP.LinkClicked
        ' Opening a URL through the shell raises Win32Exception where no handler is registered;
        ' the catch retries with xdg-open instead.
        Try
            Process.Start("http://www.sa-mp.com")
        Catch ex As System.ComponentModel.Win32Exception
            Process.Start("xdg-open", "http://www.sa-mp.com")
        End Try
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MessageBox.Show("Welcome to Galtaro's SA:MP Vehicle Plotter 1.1!" & vbNewLine & _
                        "-----------------------------------------------------------" & vbNewLine & _
                        "This program will plot all vehicles using AddStaticVehicle() for SA:MP." & vbNewLine & _
                        "Please note the following:" & vbNewLine & _
                        "1) Comments ARE allowed, as long as they are not documented comments. (*/ and /*)" & vbNewLine & _
                        "2) Spaces and line spaces are allowed.  Any lines with invalid characters will be SKIPPED." & vbNewLine & _
                        "3) Click Update Image when you are ready to plot the points on the map.  To select a color, " & vbNewLine & _
                        vbTab + "click on the colored button next to the selected car type.  To change the blip size, change the value inside the number switcher." & vbNewLine & _
                        "4) To export, click copy to put the image on your clipboard, or save the file compressed on your PC." & vbNewLine & _
                        "5) Finally, click clear image to redo your image if you don't want to put any points on it." & vbNewLine & vbNewLine & _
                        "NOTE: IF ANY UNOFFICIAL RELEASES OF THIS PROGRAM ARE FOUND, THE PROGRAM WILL NO LONGER BE UPDATED!" & vbNewLine & vbNewLine & _
                        "ENJOY! For updates please check out the SA:MP forum post.", "About Galtaro's SA:MP Mapper", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub datSetup_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles datSetup.CellClick
        Dim dat As DataGridView
        dat = sender

        ' Header clicks report index -1, which would fail the Columns lookup below.
        If e.ColumnIndex < 0 OrElse e.RowIndex < 0 Then Exit Sub
        If dat.Columns(e.ColumnIndex).Name = "clmColor" Then
            ' A cancelled dialog leaves the cell and the vehicle's colour as they were.
            If clrOutline.ShowDialog() <> DialogResult.OK Then Exit Sub
            SetCellBackColor(datSetup, e.RowIndex, clmColor.Index, clrOutline.Color)
        End If
    End Sub

    ''' <summary>
    ''' The cell is late-bound as Object, so Value is set without a compile-time type check.
    ''' </summary>
    Sub SetCellValue(ByVal Grid As DataGridView, ByVal RowIndex As Integer, _
      ByVal ColumnId As Integer, ByVal Value As String)
        Dim objCell As Object = GetCell(Grid, RowIndex, ColumnId)
        objCell.Value = Value
    End Sub

    Sub SetCellBackColor(ByVal Grid As DataGridView, ByVal RowIndex As Integer, _
      ByVal ColumnIndex As Integer, ByVal Color As System.Drawing.Color)
        Dim objCell As Object = GetCell(Grid, RowIndex, ColumnIndex)
        objCell.Style.BackColor = Color
        ' Column 0 is read as the vehicle ID; late binding converts its Value to a number before
        ' subtracting.
        objCell = GetCell(Grid, RowIndex, 0)
        ' The color is stored under the ID minus 400, so ID 400 maps to index 0. IDs below
        ' 400, or beyond the array's bound, throw IndexOutOfRangeException.
        ColorArray(objCell.Value - 400) = Color
    End Sub

    Function GetCell(ByVal Grid As DataGridView, ByVal RowIndex As Integer, _
       ByVal ColumnId As Integer) As Object
        ' DataGridView.Item takes column first, then row, the opposite order of this method's
        ' parameters.
        Dim objCell As Object = Grid.Item(ColumnId, RowIndex)
        Return objCell
    End Function

End Class
