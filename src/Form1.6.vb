Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Button Events"

    'Button to save the map being viewed to a picture
    Public Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        lblStatus.Text = "Saving vehicle map..."
        ' Cancelling the dialog jumps to the same label as an error; Err tells the two apart.
        If savOut.ShowDialog() <> DialogResult.OK Then GoTo BreakSave
        ' Any exception raised after this point, including from Image.Save, jumps to BreakSave,
        ' which shows its message.
        On Error GoTo BreakSave
        ' Hybrid reads the PictureBox1/3/4 and picLVHy set. Any other choice reads the Sat set,
        ' matching which set radSatellite_CheckedChanged makes visible.
        If radHybrid.Checked = True Then
            If radSAMap.Checked = True Then
                PictureBox1.Image.Save(savOut.FileName)
            End If
            If radSFMap.Checked = True Then
                PictureBox3.Image.Save(savOut.FileName)
            End If
            If radLSMap.Checked = True Then
                PictureBox4.Image.Save(savOut.FileName)
            End If
            If radLVMap.Checked = True Then
                picLVHy.Image.Save(savOut.FileName)
            End If
        Else
            If radSAMap.Checked = True Then
                picSaSat.Image.Save(savOut.FileName)
            End If
            If radSFMap.Checked = True Then
                picSfSat.Image.Save(savOut.FileName)
            End If
            If radLSMap.Checked = True Then
                picLSSat.Image.Save(savOut.FileName)
            End If
            If radLVMap.Checked = True Then
                picLvSat.Image.Save(savOut.FileName)
            End If
        End If
        lblStatus.Text = "File successfully saved at: " + savOut.FileName
        ' Without this exit, execution would run into BreakSave and overwrite the success message.
        Exit Sub

BreakSave:
        lblStatus.Text = "Save canceled."
        If Err.Number <> 0 Then lblStatus.Text = "Save failed: " & Err.Description

    End Sub

    'Button to copy the key being viewed to the clipboard 
    Private Sub btnCopyKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyKey.Click
        Clipboard.SetImage(Key)
        lblStatus.Text = "The key has successfully been copied."
    End Sub

    'Button to save the key being viewed
    Private Sub btnSaveKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveKey.Click
        lblStatus.Text = "Saving key..."
        If savOut.ShowDialog() <> DialogResult.OK Then GoTo BreakKey
        ' The error handler is set only after the dialog returns OK, so any exception from
        ' Key.Save is reported with its message, and a cancel as a cancel.
        On Error GoTo BreakKey

        Key.Save(savOut.FileName)
        lblStatus.Text = "Key successfully saved at: " + savOut.FileName
        ' Without this exit, execution would fall through to BreakKey and replace the success
        ' text.
        Exit Sub

BreakKey:
        lblStatus.Text = "Save canceled."
        If Err.Number <> 0 Then lblStatus.Text = "Save failed: " & Err.Description
    End Sub

    ''' <summary>
    ''' This fires on both check and uncheck, so the Else branch is what restores the hybrid boxes.
    ''' Only one set of four boxes is visible at a time.
    ''' </summary>
    Private Sub radSatellite_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSatellite.CheckedChanged
        If radSatellite.Checked = True Then
            picSaSat.Visible = True
            picSaSat.Image = picSaSat.InitialImage
            picSfSat.Visible = True
            picSfSat.Image = picSfSat.InitialImage
            picLSSat.Visible = True
            picLSSat.Image = picLSSat.InitialImage
            picLvSat.Visible = True
            picLvSat.Image = picLvSat.InitialImage
            PictureBox1.Visible = False
            PictureBox3.Visible = False
            PictureBox4.Visible = False
            picLVHy.Visible = False
        Else
            picSaSat.Visible = False
            picLSSat.Visible = False
            picSfSat.Visible = False
            picLvSat.Visible = False
            PictureBox1.Visible = True
            PictureBox1.Image = PictureBox1.InitialImage
            PictureBox3.Visible = True
            PictureBox3.Image = PictureBox3.InitialImage
            PictureBox4.Visible = True
            PictureBox4.Image = PictureBox4.InitialImage
            picLVHy.Visible = True
            picLVHy.Image = picLVHy.InitialImage
        End If
    End Sub

#End Region


End Class
