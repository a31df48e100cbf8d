''' <summary>
''' Drags boxes on the state map and answers the PawnSelector dialog each drag opens, then checks
''' the PAWN lines appended to the output box. Each answer is armed before its drag because the
''' dialog blocks at mouse-up. The reversed second drag still gives each Min below its Max, and the
''' cancelled third adds nothing.
''' </summary>
Public Class ZoneTests
    Inherits MainWindow

    <Fact>
    Public Sub EachDragInsertsItsBoundsAsPawnAndCancelInsertsNothing()
        WhenDialogOpens(Sub(Dialog) Selector.btnInsert.PerformClick())
        Drag(Main.PictureBox1, New Point(0, 0), New Point(256, 256))
        WhenDialogOpens(Sub(Dialog)
                            Selector.radWorldBounds.Checked = True
                            Selector.btnInsert.PerformClick()
                        End Sub)
        Drag(Main.PictureBox1, New Point(512, 512), New Point(256, 256))
        WhenDialogOpens(AddressOf Cancel)
        Drag(Main.PictureBox1, New Point(100, 100), New Point(200, 200))

        Assert.Equal({"GangZoneShowForAll(GangZoneCreate(-2989.5361, 0.0000, 0.0000, 2989.5361), 0xFF0000FF);",
                      "SetPlayerWorldBounds(playerid, 2989.5361, 0.0000, 0.0000, -2989.5361);"},
                     Main.txtPawnOut.Text.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries))
    End Sub
End Class
