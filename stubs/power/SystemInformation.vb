' Stand-in for the battery, a device that Mono on X11 does not reach: its
' SystemInformation.PowerStatus throws NotImplementedException. The program compiles this file in
' where it is not built on Windows, so the calls in tasks reach it unchanged. It reads a Linux
' power_supply folder: the one that TORRAREL_POWER_SUPPLY names, else the system's.
Namespace Global.System.Windows.Forms

    Friend Class SystemInformation

        Friend Shared ReadOnly Property PowerStatus As PowerStatus
            Get
                Return New PowerStatus(If(Environment.GetEnvironmentVariable("TORRAREL_POWER_SUPPLY"), "/sys/class/power_supply"))
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The line is Online when any supply's online file reads 1, Offline when the others read 0,
    ''' Unknown with none. The percent is the first battery's capacity over 100, 0 with none.
    ''' </summary>
    Friend Class PowerStatus
        Friend ReadOnly PowerLineStatus As PowerLineStatus = PowerLineStatus.Unknown
        Friend ReadOnly BatteryLifePercent As Single

        Friend Sub New(ByVal folder As String)
            If Not IO.Directory.Exists(folder) Then Return
            For Each supply In IO.Directory.GetDirectories(folder)
                Dim online = IO.Path.Combine(supply, "online")
                Dim capacity = IO.Path.Combine(supply, "capacity")
                If IO.File.Exists(online) AndAlso PowerLineStatus <> PowerLineStatus.Online Then
                    PowerLineStatus = If(IO.File.ReadAllText(online).Trim = "1", PowerLineStatus.Online, PowerLineStatus.Offline)
                End If
                If IO.File.Exists(capacity) AndAlso BatteryLifePercent = 0 Then BatteryLifePercent = CInt(IO.File.ReadAllText(capacity)) / 100
            Next
        End Sub
    End Class
End Namespace
