<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tasks
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tasks))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SwitchButton1 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(13, 137)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(158, 31)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button1, New DevComponents.DotNetBar.SuperTooltipInfo("Shutdown your computer", "PelvoNix Center", "This safely turns off your computer, make sure you have closed all programs and sa" & _
                    "ve documents.", My.Resources.STC, My.Resources.PowerOff, DevComponents.DotNetBar.eTooltipColor.Teal))
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Shutdown"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(13, 248)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(158, 31)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button3, New DevComponents.DotNetBar.SuperTooltipInfo("Hiberatate your computer", "PelvoNix Center", resources.GetString("Button3.SuperTooltip"), My.Resources.STC, My.Resources.PowerOff, DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "Hibernate"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(13, 211)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(158, 31)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button4, New DevComponents.DotNetBar.SuperTooltipInfo("Restart your computer", "PelvoNix Center", "Restarts your computer which allows your to safely start your computer again, this" & _
                    " is good for updates and applications newly installed.", My.Resources.STC, My.Resources.PowerOff, DevComponents.DotNetBar.eTooltipColor.Orange))
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "Restart"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(13, 174)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(158, 31)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button5, New DevComponents.DotNetBar.SuperTooltipInfo("Logoff your computer", "PelvoNix Center", "Logs you off where you can choose whick user to log back on with or shutdown your " & _
                    "computer by the shutdown button in the corner.", My.Resources.STC, My.Resources.PowerOff, DevComponents.DotNetBar.eTooltipColor.Green))
        Me.Button5.TabIndex = 4
        Me.Button5.Text = "Logoff"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(13, 285)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(158, 31)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button6, New DevComponents.DotNetBar.SuperTooltipInfo("Lock your computer", "PelvoNix Center", "Makes other people or yourself enter the accounts password to unlock your account." & _
                    "#", My.Resources.STC, My.Resources.PowerOff, DevComponents.DotNetBar.eTooltipColor.Red))
        Me.Button6.TabIndex = 5
        Me.Button6.Text = "Lock"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(13, 322)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(158, 31)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button7, New DevComponents.DotNetBar.SuperTooltipInfo("Prevents Windows from shutting down", "PelvoNix Center", "Stops windows from shutting down, if you accidently clicked shutdown then this is" & _
                    " a great tool for you.", My.Resources.STC, My.Resources.PowerOff, DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.Button7.TabIndex = 6
        Me.Button7.Text = "Stop Shutdown"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(131, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Hover to see description..."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Laptop is:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(68, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "On Battery"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Laptop Battery is:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(105, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(13, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "0"
        '
        'SwitchButton1
        '
        '
        '
        '
        Me.SwitchButton1.BackgroundStyle.Class = ""
        Me.SwitchButton1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchButton1.FocusCuesEnabled = False
        Me.SwitchButton1.Location = New System.Drawing.Point(13, 80)
        Me.SwitchButton1.Name = "SwitchButton1"
        Me.SwitchButton1.OffBackColor = System.Drawing.Color.Red
        Me.SwitchButton1.Size = New System.Drawing.Size(157, 22)
        Me.SwitchButton1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SwitchButton1.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(124, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Slide to enable buttons..."
        '
        'tasks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(183, 361)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.SwitchButton1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "tasks"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Computer Battery Pro"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents SwitchButton1 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
