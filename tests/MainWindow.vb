Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True, MaxParallelThreads:=1)>

''' <summary>
''' Opens the main window as the program does, through Form1's default instance, and closes it
''' after the test. The helpers do what a user does: type statements, click, drag, answer dialogs.
''' </summary>
Public MustInherit Class MainWindow
    Implements IDisposable

    Protected ReadOnly Main As Global.BrivaNia.Form1 = Global.BrivaNia.My.MyProject.Forms.Form1
    Protected ReadOnly Selector As Global.BrivaNia.PawnSelector = Global.BrivaNia.My.MyProject.Forms.PawnSelector

    Protected Sub New()
        Main.Show()
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Main.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>Puts the lines in the statements box and clicks Update Cars.</summary>
    Protected Sub Plot(ByVal ParamArray Lines() As String)
        Main.txtASV.Lines = Lines
        Main.TabControl2.SelectedTab = Main.TabPage9
        Main.btnUpdate.PerformClick()
    End Sub

    ''' <summary>The pixel near the top left of an 8-pixel blip for world (X, Y) on the state map.</summary>
    Protected Function StatePixel(ByVal X As Single, ByVal Y As Single) As Point
        Return New Point(Int(Main.ScaleX(X)) + 2, Int(Main.ScaleY(Y)) + 2)
    End Function

    Protected Function Rows() As String()
        Return (From Row As DataGridViewRow In Main.datSetup.Rows
                Select CStr(Row.Cells(0).Value & " " & Row.Cells(1).Value & " " & Row.Cells(3).Value)).ToArray()
    End Function

    Protected Shared Function ColourAt(ByVal Picture As Image, ByVal Spot As Point) As Color
        Return CType(Picture, Bitmap).GetPixel(Spot.X, Spot.Y)
    End Function

    ''' <summary>The key is redrawn onto itself with bicubic smoothing, so colours there drift a little.</summary>
    Protected Shared Sub AssertColour(ByVal Expected As Color, ByVal Picture As Image, ByVal Spot As Point)
        Dim Found = ColourAt(Picture, Spot)
        Assert.True(Math.Abs(CInt(Found.R) - Expected.R) + Math.Abs(CInt(Found.G) - Expected.G) + Math.Abs(CInt(Found.B) - Expected.B) < 32,
                    $"{Expected} expected at {Spot}, found {Found}")
    End Sub

    ''' <summary>Whether any pixel of the area has the colour.</summary>
    Protected Shared Function Shows(ByVal Picture As Image, ByVal Area As Rectangle, ByVal Colour As Color) As Boolean
        For X = Area.Left To Area.Right - 1
            For Y = Area.Top To Area.Bottom - 1
                If ColourAt(Picture, New Point(X, Y)).ToArgb() = Colour.ToArgb() Then Return True
            Next
        Next
        Return False
    End Function

    Protected Function Field(ByVal Name As String) As Object
        Return GetType(Global.BrivaNia.Form1).GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Main)
    End Function

    ''' <summary>Calls a control's protected On... method, as the control does for real input.</summary>
    Protected Shared Sub Raise(ByVal Target As Control, ByVal Method As String, ByVal Args As EventArgs)
        Target.GetType().GetMethod(Method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {Args.GetType()}, Nothing).Invoke(Target, {Args})
    End Sub

    ''' <summary>A left-button drag on a map, ending where a modal dialog may open.</summary>
    Protected Shared Sub Drag(ByVal Map As PictureBox, ByVal From As Point, ByVal Till As Point)
        Raise(Map, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, From.X, From.Y, 0))
        Raise(Map, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, Till.X, Till.Y, 0))
        Raise(Map, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, Till.X, Till.Y, 0))
    End Sub

    ''' <summary>Runs Answer on the next modal dialog, from inside its message loop.</summary>
    Protected Shared Sub WhenDialogOpens(ByVal Answer As Action(Of Form))
        Dim Poll As New Timer With {.Interval = 50}
        AddHandler Poll.Tick, Sub()
                                  For Each Open As Form In Application.OpenForms
                                      If Open.Modal AndAlso Open.Visible Then
                                          Poll.Dispose()
                                          Answer(Open)
                                          Exit For
                                      End If
                                  Next
                              End Sub
        Poll.Start()
    End Sub

    Protected Shared Sub Accept(ByVal Dialog As Form)
        If Dialog.AcceptButton IsNot Nothing Then
            Dialog.AcceptButton.PerformClick()
        Else
            Dialog.DialogResult = DialogResult.OK
        End If
    End Sub

    Protected Shared Sub Cancel(ByVal Dialog As Form)
        Dialog.DialogResult = DialogResult.Cancel
    End Sub
End Class
