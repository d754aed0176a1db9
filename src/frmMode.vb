''' <summary>
''' Help window for the Auto and Cycle control modes chosen per channel in Utilities.
''' </summary>
Public Class frmMode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The help text is fixed in InitializeComponent; the form reads no channel or settings values.
    ''' </summary>
    Friend WithEvents tboxHelp As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.tboxHelp = New System.Windows.Forms.TextBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'tboxHelp
        '
        Me.tboxHelp.Location = New System.Drawing.Point(12, 12)
        Me.tboxHelp.Multiline = True
        Me.tboxHelp.Name = "tboxHelp"
        Me.tboxHelp.ReadOnly = True
        Me.tboxHelp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tboxHelp.Size = New System.Drawing.Size(460, 300)
        Me.tboxHelp.Text = "Each reading compares the channel's temperature with its band: Lower to Upper, " & _
            "with the outer limits Lower - lower offset and Upper + upper offset." & vbCrLf & vbCrLf & _
            "AUTO: heat mode sends the heater ON again on every reading below Lower, cool mode the " & _
            "cooler ON on every reading above Upper. In heat mode the heater turns on " & _
            "below Lower and off above Upper; above Upper + offset the channel goes to cool mode and the " & _
            "cooler turns on. In cool mode the cooler stays on above Upper and turns off below Lower; below " & _
            "Lower - offset the channel goes back to heat mode and the heater turns on. Inside the band " & _
            "nothing is switched." & vbCrLf & vbCrLf & _
            "CYCLE: both relays are sent on every reading (cool first, then heat). Inside the band the " & _
            "current mode's relay stays on: heater in heat mode, cooler in cool mode. Between Upper and " & _
            "Upper + offset a heating channel turns both off, a cooling channel keeps cooling; above " & _
            "Upper + offset the cooler runs and the mode becomes cool. Between Lower - offset and Lower a " & _
            "cooling channel turns both off, a heating channel keeps heating; below Lower - offset the " & _
            "heater runs and the mode becomes heat."
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(397, 320)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.Text = "Close"
        '
        'frmMode
        '
        Me.ClientSize = New System.Drawing.Size(484, 355)
        Me.Controls.Add(Me.tboxHelp)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "frmMode"
        Me.Text = "Auto and Cycle modes"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
