''' <summary>
''' Checks the freshly opened main window: its five tabs in order, every map showing its initial
''' image, a key image ready, and an idle status.
''' </summary>
Public Class StartTests
    Inherits MainWindow

    <Fact>
    Public Sub MainWindowOpensWithEveryMapAndTheKey()
        Assert.Equal({"Main", "Los Santos", "San Fierro", "Las Venturas", "Key"},
                     From Page As TabPage In Main.TabControl1.TabPages Select Page.Text)
        For Each Map In {Main.PictureBox1, Main.picSaSat, Main.PictureBox4, Main.picLSSat,
                         Main.PictureBox3, Main.picSfSat, Main.picLVHy, Main.picLvSat}
            Assert.NotNull(Map.Image)
            Assert.Same(Map.Image, Map.InitialImage)
        Next
        Assert.NotNull(Main.PictureBox2.InitialImage)
        Assert.Equal("Idle.", Main.lblStatus.Text)
    End Sub
End Class
