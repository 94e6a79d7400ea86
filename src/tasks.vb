''' <summary>
''' Gives the user buttons that shut down, sign out of, restart, hibernate or lock the Windows
''' session, and uses a timer to keep those buttons and a power readout up to date. Each action
''' button starts a command through Shell and returns at once, without waiting for the command to
''' finish. Timer1_Tick is the only place that changes the buttons' Enabled state. It copies
''' SwitchButton1's value onto all six action buttons, so the switch must be on before any action
''' can be clicked. The same tick writes the power source into Label3 and the battery charge into
''' Label5, reading SystemInformation.PowerStatus again each time.
''' </summary>
Public Class tasks

    ''' <summary>
    ''' Nothing runs at load, so until Timer1 first ticks, the buttons keep the Enabled state set in
    ''' the designer and both labels keep their designer text.
    ''' </summary>
    Private Sub tasks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' The -s switch asks Windows to power off, and -t 00 sets a zero-second delay so no
        ' countdown runs first; Shell starts the process with its default minimized window style
        ' and does not wait for it.
        Shell("shutdown -s -t 00")

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        ' The -l switch signs the current user out of the session and closes their programs,
        ' rather than turning the machine off.
        Shell("shutdown -l -t 00")

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        ' The -r switch shuts down and then starts the machine again, with the same zero-second
        ' delay as the power-off button.
        Shell("shutdown -r -t 00")

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' The -h switch hibernates: the session is saved to disk and the machine powers down, so
        ' open programs come back on the next start.
        Shell("shutdown -h -t 00")

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        ' Locking goes through rundll32 calling the LockWorkStation entry of user32.dll rather
        ' than through shutdown. The session stays signed in and only the lock screen is shown.
        ' NormalFocus is passed explicitly here, while the other buttons use Shell's default
        ' window style.
        Shell("rundll32 user32.dll,LockWorkStation", AppWinStyle.NormalFocus)

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        ' The -a switch asks Windows to cancel a shutdown or restart that is still in its
        ' countdown, so it has an effect only while such a countdown is running.
        Shell("shutdown -a -t 00")

    End Sub

    ''' <summary>
    ''' Each tick does three independent things in order: it gates the buttons, shows the power
    ''' source and shows the charge. Nothing is cached between ticks, so each label reflects the
    ''' reading taken during the most recent tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' SwitchButton1 acts as a master switch. While it reads False, all six action buttons are
        ' disabled, so a stray click cannot shut down, sign out, restart, hibernate, lock or
        ' cancel.
        If SwitchButton1.Value = False Then
            Button1.Enabled = False
            Button7.Enabled = False
            Button3.Enabled = False
            Button4.Enabled = False
            Button5.Enabled = False
            Button6.Enabled = False
        Else
            ' Both branches list the same six buttons. A button added to only one list would stay
            ' stuck in whichever state it last had.
            Button1.Enabled = True
            Button7.Enabled = True
            Button3.Enabled = True
            Button4.Enabled = True
            Button5.Enabled = True
            Button6.Enabled = True
        End If


        ' Only PowerLineStatus.Online counts as plugged in. Offline and Unknown both fall to the
        ' Else, so a machine that cannot report its power line shows "On Battery".
        If System.Windows.Forms.SystemInformation.PowerStatus.PowerLineStatus = PowerLineStatus.Online Then
            ' Label3 is rewritten on every tick, so unplugging or plugging in appears at the next
            ' tick without any event handling.
            Label3.Text = "Plugged In"
        Else
            Label3.Text = "On Battery"
        End If

        'BATTERY PERCENTAGE

        ' The literals below are written with a dot, so the reading is formatted in the invariant
        ' culture for this tick and the user's culture is put back after it.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' The invariant culture must be in place before the first ToString call below so that
        ' every comparison sees a dot as the decimal separator. Under a culture that uses a comma,
        ' 0.5 would print as "0,5" and match no branch.
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
        ' BatteryLifePercent is a fraction from 0 to 1. Each branch reads it again and compares
        ' its default string form against a literal, so a tick can make up to 100 reads and
        ' comparisons before it finds a match. A full battery reads exactly 1 and prints as "1",
        ' not "1.00".
        If System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "1" Then
            Label5.Text = "100%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.99" Then
            Label5.Text = "99%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.98" Then
            Label5.Text = "98%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.97" Then
            Label5.Text = "97%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.96" Then
            Label5.Text = "96%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.95" Then
            Label5.Text = "95%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.94" Then
            Label5.Text = "94%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.93" Then
            Label5.Text = "93%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.92" Then
            Label5.Text = "92%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.91" Then
            Label5.Text = "91%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.9" Then
            ' The default string form drops trailing zeros, so 0.90 prints as "0.9". For that
            ' reason the round tens from 90 down to 10 are written with a single decimal digit.
            Label5.Text = "90%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.89" Then
            Label5.Text = "89%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.88" Then
            Label5.Text = "88%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.87" Then
            Label5.Text = "87%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.86" Then
            Label5.Text = "86%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.85" Then
            Label5.Text = "85%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.84" Then
            Label5.Text = "84%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.83" Then
            Label5.Text = "83%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.82" Then
            Label5.Text = "82%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.81" Then
            Label5.Text = "81%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.8" Then
            Label5.Text = "80%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.79" Then
            Label5.Text = "79%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.78" Then
            Label5.Text = "78%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.77" Then
            Label5.Text = "77%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.76" Then
            Label5.Text = "76%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.75" Then
            Label5.Text = "75%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.74" Then
            Label5.Text = "74%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.73" Then
            Label5.Text = "73%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.72" Then
            Label5.Text = "72%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.71" Then
            Label5.Text = "71%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.7" Then
            Label5.Text = "70%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.69" Then
            Label5.Text = "69%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.68" Then
            Label5.Text = "68%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.67" Then
            Label5.Text = "67%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.66" Then
            Label5.Text = "66%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.65" Then
            Label5.Text = "65%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.64" Then
            Label5.Text = "64%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.63" Then
            Label5.Text = "63%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.62" Then
            Label5.Text = "62%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.61" Then
            Label5.Text = "61%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.6" Then
            Label5.Text = "60%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.59" Then
            Label5.Text = "59%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.58" Then
            Label5.Text = "58%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.57" Then
            Label5.Text = "57%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.56" Then
            Label5.Text = "56%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.55" Then
            Label5.Text = "55%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.54" Then
            Label5.Text = "54%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.53" Then
            Label5.Text = "53%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.52" Then
            Label5.Text = "52%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.51" Then
            Label5.Text = "51%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.5" Then
            ' Example: a reading of 0.5 prints as "0.5". It fails the 50 earlier comparisons, from
            ' "1" down to "0.51", then matches here and shows "50%".
            Label5.Text = "50%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.49" Then
            Label5.Text = "49%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.48" Then
            Label5.Text = "48%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.47" Then
            Label5.Text = "47%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.46" Then
            Label5.Text = "46%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.45" Then
            Label5.Text = "45%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.44" Then
            Label5.Text = "44%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.43" Then
            Label5.Text = "43%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.42" Then
            Label5.Text = "42%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.41" Then
            Label5.Text = "41%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.4" Then
            Label5.Text = "40%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.39" Then
            Label5.Text = "39%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.38" Then
            Label5.Text = "38%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.37" Then
            Label5.Text = "37%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.36" Then
            Label5.Text = "36%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.35" Then
            Label5.Text = "35%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.34" Then
            Label5.Text = "34%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.33" Then
            Label5.Text = "33%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.32" Then
            Label5.Text = "32%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.31" Then
            Label5.Text = "31%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.3" Then
            Label5.Text = "30%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.29" Then
            Label5.Text = "29%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.28" Then
            Label5.Text = "28%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.27" Then
            Label5.Text = "27%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.26" Then
            Label5.Text = "26%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.25" Then
            Label5.Text = "25%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.24" Then
            Label5.Text = "24%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.23" Then
            Label5.Text = "23%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.22" Then
            Label5.Text = "22%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.21" Then
            Label5.Text = "21%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.2" Then
            Label5.Text = "20%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.19" Then
            Label5.Text = "19%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.18" Then
            Label5.Text = "18%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.17" Then
            Label5.Text = "17%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.16" Then
            Label5.Text = "16%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.15" Then
            Label5.Text = "15%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.14" Then
            Label5.Text = "14%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.13" Then
            Label5.Text = "13%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.12" Then
            Label5.Text = "12%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.11" Then
            Label5.Text = "11%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.1" Then
            Label5.Text = "10%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.09" Then
            ' Below ten percent the fraction keeps a zero right after the point, so 0.09 prints as
            ' "0.09" and maps to the single-digit "9%".
            Label5.Text = "9%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.08" Then
            Label5.Text = "8%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.07" Then
            Label5.Text = "7%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.06" Then
            Label5.Text = "6%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.05" Then
            Label5.Text = "5%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.04" Then
            Label5.Text = "4%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.03" Then
            Label5.Text = "3%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.02" Then
            Label5.Text = "2%"
        ElseIf System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent.ToString = "0.01" Then
            ' One percent is the lowest value mapped. A reading of exactly 0, or any string that
            ' matches none of the literals, falls to the Else and shows "NA".
            Label5.Text = "1%"
        Else : Label5.Text = "NA"
        End If
        ' Putting the saved culture back after the last comparison keeps any later formatting on
        ' this thread in the user's own culture, including text shown by other controls.
        Threading.Thread.CurrentThread.CurrentCulture = culture

    End Sub
End Class
