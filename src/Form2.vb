''' <summary>
''' Captures the primary screen into a bitmap shown in PictureBox1, either at once or after a
''' countdown, and lets the user save it as PNG. ButtonX3 copies the NumericUpDown1 value into
''' Label3, whose text holds the remaining count, then hides the form and starts Timer1. Each tick
''' lowers that count, and when it reaches 0 the tick triggers ButtonX1 to capture and shows the
''' form again. Clicking the tray icon toggles the form's visibility. ButtonX2 opens the save
''' dialog, and its FileOk handler writes whatever image PictureBox1 holds.
''' </summary>
Public Class Form2

    Private Sub ButtonX1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        ' Only the primary monitor's bounds are used, so other monitors are not captured; on a
        ' 1920x1080 primary the bitmap is 1920x1080 pixels.
        Dim desktopsize = Screen.PrimaryScreen.Bounds
        Dim snapshot As New Bitmap(desktopsize.Width, desktopsize.Height, Drawing.Imaging.PixelFormat.Format32bppArgb)
        Dim g As System.Drawing.Graphics = Graphics.FromImage(snapshot)
        ' Copies from the screen's top-left corner (its X, Y) to the bitmap's origin with a plain
        ' copy, so bitmap pixel (0,0) is that corner.
        g.CopyFromScreen(desktopsize.X, desktopsize.Y, 0, 0, desktopsize.Size, CopyPixelOperation.SourceCopy)
        ' The Graphics is needed only for the copy; the bitmap itself stays alive because the
        ' picture box keeps it.
        g.Dispose()
        ' This replaces the earlier snapshot in the preview, which is then released.
        Dim earlier = PictureBox1.Image
        PictureBox1.Image = snapshot
        If earlier IsNot Nothing Then earlier.Dispose()
    End Sub

    Private Sub NotifyIcon1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon1.DoubleClick
    End Sub

    Private Sub NotifyIcon1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon1.Click
        ' Each click flips the visibility, showing a hidden form and hiding a shown one.
        If Me.Visible = False Then
            Me.Visible = True
        ElseIf Me.Visible = True Then
            Me.Visible = False
        End If
    End Sub

    Private Sub ButtonX3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        ' Label3 stores the countdown: its text becomes the chosen value, for example 10, and
        ' Timer1 counts it down.
        Label3.Text = NumericUpDown1.Value
        Timer1.Enabled = True
        ' Hiding the form before the countdown keeps it out of the later capture.
        Me.Visible = False
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Relies on implicit string-to-number conversion: the text "10" becomes 9 and is stored
        ' back as "9", so a start of 10 captures on the tenth tick.
        Label3.Text -= 1
        If Label3.Text = 0 Then
            ' The capture runs while the form is still hidden, and the form is shown only
            ' afterwards, so it does not appear in the image.
            ButtonX1.PerformClick()
            Label3.Text = 0
            Timer1.Enabled = False
            Me.Visible = True
        End If

    End Sub

    Private Sub ButtonX2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        ' The file is written in the FileOk handler, which the dialog raises only when the user
        ' confirms a name.
        SaveFileDialog1.ShowDialog()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Label3.Text = "5"
        ' Runs ButtonX3's handler through PerformClick, which hides the form and starts Timer1;
        ' the other numbered menu handlers below follow the same pattern with different numbers.
        ButtonX3.PerformClick()
    End Sub

    Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Label3.Text = "15"
        ButtonX3.PerformClick()
    End Sub

    Private Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Label3.Text = "25"
        ButtonX3.PerformClick()
    End Sub

    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Label3.Text = "35"
        ButtonX3.PerformClick()
    End Sub

    Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Label3.Text = "45"
        ButtonX3.PerformClick()
    End Sub

    Private Sub MenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Label3.Text = "55"
        ButtonX3.PerformClick()
    End Sub

    Private Sub MenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Label3.Text = "65"
        ButtonX3.PerformClick()
    End Sub

    Private Sub MenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Label3.Text = "75"
        ButtonX3.PerformClick()
    End Sub

    Private Sub MenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Label3.Text = "85"
        ButtonX3.PerformClick()
    End Sub

    Private Sub MenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Label3.Text = "95"
        ButtonX3.PerformClick()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Label3.Text = "10"
        ButtonX3.PerformClick()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Label3.Text = "20"
        ButtonX3.PerformClick()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Label3.Text = "30"
        ButtonX3.PerformClick()
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Label3.Text = "40"
        ButtonX3.PerformClick()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Label3.Text = "50"
        ButtonX3.PerformClick()
    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Label3.Text = "60"
        ButtonX3.PerformClick()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Label3.Text = "70"
        ButtonX3.PerformClick()
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Label3.Text = "80"
        ButtonX3.PerformClick()
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Label3.Text = "90"
        ButtonX3.PerformClick()
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Label3.Text = "100"
        ButtonX3.PerformClick()
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Takes a capture at once through ButtonX1's handler, with no countdown.
        ButtonX1.PerformClick()
    End Sub

    Private Sub SaveFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk
        Try
            ' Always writes PNG data, whatever extension the chosen name has. If no capture has
            ' been taken yet, Image is Nothing and the call throws, which is handled by the Catch
            ' below.
            PictureBox1.Image.Save(SaveFileDialog1.FileName, Drawing.Imaging.ImageFormat.Png)
        Catch ex As Exception
            ' Failures, such as a missing image or a path that cannot be written, are shown in a
            ' message box instead of ending the program, and the dialog still closes because the
            ' event is not cancelled.
            MsgBox(ex.Message, MsgBoxStyle.Information, "PelvoNix Center")
        End Try

    End Sub
End Class
