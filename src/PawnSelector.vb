Imports System.Globalization

''' <summary>
''' The dialog that EndDrawing opens after a box is dragged on a map. It turns the box's world
''' bounds into a line of PAWN, a gang zone or the player's world bounds, and appends it to the
''' main window's PAWN Output tab.
''' </summary>
Public Class PawnSelector

    ' Set by Form1.SendCoordsInOrder before each ShowDialog, every Min <= its Max.
    Public SentMinX As Single
    Public SentMaxX As Single
    Public SentMinY As Single
    Public SentMaxY As Single

    ''' <summary>
    ''' The default instance is hidden, not disposed, when the dialog closes, so Load runs only
    ''' once. The bounds are read each time the dialog is shown instead.
    ''' </summary>
    Private Sub PawnSelector_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        lblMinX.Text = "Min X: " & PawnFloat(SentMinX)
        lblMaxX.Text = "Max X: " & PawnFloat(SentMaxX)
        lblMinY.Text = "Min Y: " & PawnFloat(SentMinY)
        lblMaxY.Text = "Max Y: " & PawnFloat(SentMaxY)
    End Sub

    Private Sub btnZoneColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoneColor.Click
        clrZone.ShowDialog()
        btnZoneColor.BackColor = clrZone.Color
    End Sub

    Private Sub btnInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsert.Click
        Dim Code As String
        If radGangZone.Checked Then
            Dim Zone As Color = btnZoneColor.BackColor
            Code = "GangZoneShowForAll(GangZoneCreate(" & PawnFloat(SentMinX) & ", " & PawnFloat(SentMinY) & ", " & _
                PawnFloat(SentMaxX) & ", " & PawnFloat(SentMaxY) & "), 0x" & _
                Zone.R.ToString("X2") & Zone.G.ToString("X2") & Zone.B.ToString("X2") & Zone.A.ToString("X2") & ");"
        Else
            Code = "SetPlayerWorldBounds(playerid, " & PawnFloat(SentMaxX) & ", " & PawnFloat(SentMinX) & ", " & _
                PawnFloat(SentMaxY) & ", " & PawnFloat(SentMinY) & ");"
        End If
        ' Each insert is a line of its own, even after text the user typed without a line break.
        If Form1.txtPawnOut.TextLength > 0 AndAlso Not Form1.txtPawnOut.Text.EndsWith(vbLf) Then
            Form1.txtPawnOut.AppendText(vbCrLf)
        End If
        Form1.txtPawnOut.AppendText(Code & vbCrLf)
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' A bound as a PAWN float: four decimals after a point, whatever the machine's culture.
    ''' </summary>
    Private Function PawnFloat(ByVal Value As Single) As String
        Return CDbl(Value).ToString("0.0000", CultureInfo.InvariantCulture)
    End Function
End Class
