''' <summary>
''' Each test points the power stand-in at a power_supply folder of its own.
''' </summary>
Public Class TasksTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own random folder under
    ''' the temp path.
    ''' </summary>
    Private ReadOnly supplies As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Private ReadOnly form As New tasks
    ''' <summary>
    ''' Saved so Dispose can restore the culture after the de-DE row changes it.
    ''' </summary>
    Private ReadOnly culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture

    Public Sub New()
        IO.Directory.CreateDirectory(supplies)
        ' PowerStatus reads this variable each time it is fetched, so tasks reads the test folder.
        ' The variable is set before Show so even the first reading sees it.
        Environment.SetEnvironmentVariable("TORRAREL_POWER_SUPPLY", supplies)
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        Threading.Thread.CurrentThread.CurrentCulture = culture
        ' Cleared so later readings fall back to /sys/class/power_supply.
        Environment.SetEnvironmentVariable("TORRAREL_POWER_SUPPLY", Nothing)
        IO.Directory.Delete(supplies, True)
    End Sub

    ''' <summary>
    ''' Writes one file at folder/name/file, the layout PowerStatus scans: one subfolder per supply.
    ''' </summary>
    Private Sub Supply(ByVal name As String, ByVal file As String, ByVal value As String)
        IO.Directory.CreateDirectory(IO.Path.Combine(supplies, name))
        IO.File.WriteAllText(IO.Path.Combine(supplies, name, file), value & vbLf)
    End Sub

    Private ReadOnly Property Buttons As Button()
        Get
            Return {form.Button1, form.Button5, form.Button4, form.Button3, form.Button6, form.Button7}
        End Get
    End Property

    <Fact>
    Public Sub SwitchEnablesAndDisablesTheSixButtonsAtTheNextTick()
        ' The switch starts off. Enabled states are expected to change only at a timer tick, hence
        ' waiting rather than asserting at once.
        Assert.True(WaitFor(Function() Buttons.All(Function(button) Not button.Enabled)))
        form.SwitchButton1.Value = True
        Assert.True(WaitFor(Function() Buttons.All(Function(button) button.Enabled)))
        form.SwitchButton1.Value = False
        Assert.True(WaitFor(Function() Buttons.All(Function(button) Not button.Enabled)))
    End Sub

    <Theory>
    <InlineData("1", "Plugged In")>
    <InlineData("0", "On Battery")>
    Public Sub PowerLineLabelFollowsTheAcSupply(ByVal online As String, ByVal shown As String)
        ' Cleared so the wait cannot pass on text left from earlier.
        form.Label3.Text = ""
        Supply("AC", "online", online)
        Assert.True(WaitFor(Function() form.Label3.Text = shown))
    End Sub

    <Theory>
    <InlineData("100", "100%")>
    <InlineData("80", "80%")>
    <InlineData("66", "66%")>
    <InlineData("9", "9%")>
    <InlineData(Nothing, "NA")>
    <InlineData("57", "57%", "de-DE")>
    Public Sub BatteryLabelShowsTheWholePercentOrNA(ByVal capacity As String, ByVal shown As String, Optional ByVal decimalComma As String = Nothing)
        ' de-DE writes decimals with a comma; the percent must still read 57%, since PowerStatus
        ' gives 0.57 for a capacity of 57.
        If decimalComma IsNot Nothing Then Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(decimalComma)
        form.Label5.Text = ""
        ' With no capacity file, BatteryLifePercent stays 0, which must show as NA.
        If capacity IsNot Nothing Then Supply("BAT0", "capacity", capacity)
        Assert.True(WaitFor(Function() form.Label5.Text = shown))
    End Sub

    <Fact>
    Public Sub EachButtonRunsItsWindowsCommand()
        ' Checks that the first shutdown on PATH lies in a folder ending in stubs/bin, so the
        ' clicks below run those commands rather than the system's.
        Dim firstShutdown = Environment.GetEnvironmentVariable("PATH").Split(":"c).First(Function(folder) IO.File.Exists(IO.Path.Combine(folder, "shutdown")))
        Assert.EndsWith(IO.Path.Combine("stubs", "bin"), firstShutdown)
        Dim log = IO.Path.Combine(supplies, "shell.log")
        Environment.SetEnvironmentVariable("TORRAREL_SHELL_LOG", log)
        form.SwitchButton1.Value = True
        Assert.True(WaitFor(Function() Buttons.All(Function(button) button.Enabled)))
        For Each button In Buttons
            ' The line count before each click lets the wait prove that this click added a line.
            Dim before = If(IO.File.Exists(log), IO.File.ReadAllLines(log).Length, 0)
            button.PerformClick()
            Assert.True(WaitFor(Function() IO.File.Exists(log) AndAlso IO.File.ReadAllLines(log).Length > before))
        Next
        Environment.SetEnvironmentVariable("TORRAREL_SHELL_LOG", Nothing)
        Assert.Equal({"shutdown -s -t 00", "shutdown -l -t 00", "shutdown -r -t 00", "shutdown -h -t 00", "rundll32 user32.dll,LockWorkStation", "shutdown -a -t 00"}, IO.File.ReadAllLines(log))
    End Sub

    <Fact>
    Public Sub HibernateTooltipShowsTitleDescriptionAndFooter()
        ' The body text comes from tasks' resources. Header, body and footer are joined with blank
        ' lines, as SuperTooltipInfo builds them.
        Dim description = New ComponentModel.ComponentResourceManager(GetType(tasks)).GetString("Button3.SuperTooltip")
        Assert.Equal("Hiberatate your computer" & vbCrLf & vbCrLf & description & vbCrLf & vbCrLf & "PelvoNix Center", form.SuperTooltip1.GetToolTip(form.Button3))
    End Sub
End Class
