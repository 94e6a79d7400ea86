Imports System.Reflection

''' <summary>
''' Drives Form2 inside the test process. The save dialog and the tray icon are fired through
''' non-public members, so the real dialogs never open, and the message loop is pumped between steps
''' so timers and painting take effect.
''' </summary>
Public Class Form2Tests

    Private Shared ReadOnly PngSignature As Byte() = {137, 80, 78, 71, 13, 10, 26, 10}

    ''' <summary>
    ''' The colour that the snapshot holds where the preview box stands on the screen: white while
    ''' the window is shown, the empty screen while it is hidden.
    ''' </summary>
    Private Shared Function PixelUnderPreview(ByVal form As Form2) As Color
        Dim spot = form.PictureBox1.PointToScreen(New Point(form.PictureBox1.Width \ 2, form.PictureBox1.Height \ 2))
        Return CType(form.PictureBox1.Image, Bitmap).GetPixel(spot.X, spot.Y)
    End Function

    Private Shared Sub ClickOkInSaveDialog(ByVal form As Form2, ByVal file As String)
        form.SaveFileDialog1.FileName = file
        ' Invoking FileDialog's non-public OnFileOk raises FileOk as if OK had been pressed, with
        ' FileName already set, so the save handler runs without showing the dialog.
        GetType(FileDialog).GetMethod("OnFileOk", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form.SaveFileDialog1, {New ComponentModel.CancelEventArgs})
    End Sub

    <Fact>
    Public Sub CaptureScreenPutsThePrimaryScreenInThePreview()
        Using form As New Form2
            form.Show()
            ' The condition is always false, so this only pumps messages for half a second,
            ' letting the window paint before the capture.
            WaitFor(Function() False, 0.5)
            form.ButtonX1.PerformClick()
            Assert.Equal(Screen.PrimaryScreen.Bounds.Size, form.PictureBox1.Image.Size)
            Assert.Equal(Color.White.ToArgb(), PixelUnderPreview(form).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub DelayedCaptureCountsDownWhileHiddenThenShowsAgain()
        Using form As New Form2
            form.Show()
            Dim counts As New List(Of String)
            ' Starts True so the later assert also fails if ButtonX1's Click never fires.
            Dim visibleAtCapture As Boolean = True
            AddHandler form.Label3.TextChanged, Sub() counts.Add(form.Label3.Text)
            ' Records whether the form was visible at the moment the capture ran. The test expects
            ' it hidden, which is why ButtonX.PerformClick calls OnClick directly.
            AddHandler form.ButtonX1.Click, Sub() visibleAtCapture = form.Visible
            ' Two seconds of countdown: the label is expected to read 2, 1, 0, and the elapsed
            ' time to fall between 1.9 and 3.5 seconds.
            form.NumericUpDown1.Value = 2
            Dim clock = Stopwatch.StartNew()
            form.ButtonX3.PerformClick()
            Assert.False(form.Visible)
            Assert.True(WaitFor(Function() form.Visible))
            Assert.InRange(clock.Elapsed.TotalSeconds, 1.9, 3.5)
            Assert.Equal({"2", "1", "0"}, counts)
            Assert.False(visibleAtCapture)
            Assert.False(form.Timer1.Enabled)
            ' The capture ran while the form was hidden, so the spot under the preview should not
            ' be the window's white.
            Assert.NotEqual(Color.White.ToArgb(), PixelUnderPreview(form).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub SaveWritesPngWhateverTheExtension()
        Using form As New Form2
            form.Show()
            form.ButtonX1.PerformClick()
            ' The .bmp extension is deliberate: the first eight bytes must still match
            ' PngSignature.
            Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "snapshot.bmp")
            ClickOkInSaveDialog(form, file)
            Assert.Equal(PngSignature, IO.File.ReadAllBytes(file).Take(8))
            IO.File.Delete(file)
        End Using
    End Sub

    <Fact>
    Public Sub SaveBeforeCaptureShowsTheErrorAndWritesNothing()
        Using form As New Form2
            form.Show()
            Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "nocapture.png")
            ' File.Delete does nothing when the file is absent, so a leftover file cannot satisfy
            ' or break the final check.
            IO.File.Delete(file)
            Dim boxes As New List(Of String)
            ' If the save handler opens a modal box, Invoke does not return until that box closes.
            ' This timer ticks inside the box's own message loop, records every other open form's
            ' title and closes it.
            Dim closer As New Timer With {.Interval = 200, .Enabled = True}
            AddHandler closer.Tick, Sub()
                                        ' ToList copies the forms first, because closing a form
                                        ' changes Application.OpenForms during the loop.
                                        For Each box In Application.OpenForms.Cast(Of Form).Where(Function(open) open IsNot form).ToList()
                                            boxes.Add(box.Text)
                                            box.Close()
                                        Next
                                    End Sub
            ClickOkInSaveDialog(form, file)
            closer.Dispose()
            ' Exactly one box must have appeared, with this title.
            Assert.Equal({"PelvoNix Center"}, boxes)
            Assert.False(IO.File.Exists(file))
        End Using
    End Sub

    <Fact>
    Public Sub TrayIconClickHidesThenShowsTheWindow()
        Using form As New Form2
            form.Show()
            Dim tray = GetType(Form2).GetProperty("NotifyIcon1", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)
            Dim click = GetType(NotifyIcon).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance)
            ' The non-public OnClick raises the tray icon's Click as a user click would. The first
            ' click is expected to hide the form, the second to show it again.
            click.Invoke(tray, {EventArgs.Empty})
            Assert.False(form.Visible)
            click.Invoke(tray, {EventArgs.Empty})
            Assert.True(form.Visible)
        End Using
    End Sub
End Class
